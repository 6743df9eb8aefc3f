' Builds the payment lines of a bill for the contract number on the form, using whichever database
' provider the program is set to. It opens one shared connection, proposes the next receipt
' number, and reads the contract's tax rule. It then works out which unpaid installments are due
' by the chosen date, from the card tables or the credit tables depending on the card type. Those
' installments fill the focused grid row, and fine and service rows are added when their amounts
' are positive. Totals, deposit and tax are then refreshed. The shared connection, command, reader
' and adapter are reused in sequence, and mChkLoop is held False until the work ends.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Columns
Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

#Region "Function"

    ''' <summary>
    ''' Fills GridViewDetail from database lookups and the CalcPaymoney, CalcFine, CalcService and
    ''' CalcDeposit helpers, or their credit counterparts, then calls CalTax. Its results are grid
    ''' rows and form text boxes, not a return value.
    ''' </summary>
    Private Sub CalcPaynow()

        ' Provider choice: 0 gives OleDb, 1 gives SqlClient and 2 gives MySql. Any other value
        ' leaves myConn and myCmd as they already were.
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

        SetTemp()

        Dim DataSet                 As DataSet
        ' Defaults to today. It is replaced by the due date of the last installment when that row
        ' is found, and is then passed to CalcPaymoney.
        Dim mBilldate               As Date = Now.Date
        Dim mItem                   As Decimal
        Dim mLoop                   As Integer
        Dim mFineAmount             As Decimal
        Dim mServiceAmount          As Decimal
        Dim mLoan_pay,
            mInterres_pay,
            mVat_pay As Decimal
        mFineAmount = 0
        mServiceAmount = 0

        With myConn
            ' An ADO.NET connection must be closed before its ConnectionString can be reassigned,
            ' so a connection left open by an earlier call is closed first.
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myStrConn
            .Open()
        End With

        ' Any Exit Sub inside this Try still runs Finally, which restores mChkLoop and closes the
        ' connection.
        Try

            '*** จ่ายชำระสำหรับการ LOCK เลขที่สัญญา
            If Trim(TxtContractno.Text).Length = 0 Then Exit Sub

            ' mChkLoop stays False for the whole fill. Finally sets it back to True on every exit
            ' path, including errors and early exits.
            mChkLoop = False
            ' AddNewRow both creates and focuses the new row. Every following
            ' SetFocusedRowCellValue call writes into that row until focus moves again.
            Me.GridViewDetail.AddNewRow()
            If myLanguage = "TH" Then
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paytype"), "01 = ค่างวด")
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), "ค่างวด")
            Else
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paytype"), "01 = Payment")
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), "Payment")
            End If

            ' All count and money cells start at zero. If the method exits early because no unpaid
            ' installment exists, the row is left showing zeros rather than empty cells.
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Item"), 0.0)
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Itemend"), 0.0)
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Itemquan"), 0.0)
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paymoney"), 0.0)
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Loan_paymoney"), 0.0)
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Interres_paymoney"), 0.0)
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Vat_paymoney"), 0.0)

            Dim PMoney As Decimal

            mLoan_pay = 0.0
            mInterres_pay = 0.0
            mVat_pay = 0.0
            PMoney = 0.0

            Dim ItemQuan As Decimal
            ItemQuan = 0
            mItem = 0
            Dim mItemEnd As Decimal
            mItemEnd = 0
            Dim mPartText As String
            mPartText = ""
            Dim mCmd As String
            ' OleDb binds by position with "?", while SqlClient and MySql bind by name. Each
            ' command here carries a single parameter named "@Contractno", so one parameter name
            ' works for all three providers.
            Dim mContractParam As String = If(myDatabasetype = 0, "?", "@Contractno")

            '*** อ่าน Doc. Docno ***
            mCmd = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mCmd
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With

            ' Only the first Docno row is read, and it supplies both numbering series.
            mySqldr.Read()

            '*** ต้องเท่ากับ true เท่านั้น เพราะบางทีคนไข้ลบง่าย แต่ไม่ Reset Doc.
            If mySqldr.HasRows = True Then
                '*** ตรวจสอบเลขที่ใบเสร็จรับเงิน
                If Mid(ComboArtype.Text, 1, 1) = "N" Then
                    ' An AR type whose text starts with "N" takes the temporary-bill series, and
                    ' anything else takes the receipt series. The number is the series prefix
                    ' followed by RunDigit of the stored run plus one; for example, a stored run
                    ' of 41 passes 42 to RunDigit.
                    TxtDocno.Text = mySqldr.Item("Billtempdocref") & RunDigit(mySqldr.Item("Billtempdocrun") + 1)

                Else
                    TxtDocno.Text = mySqldr.Item("Billrecvdocref") & RunDigit(mySqldr.Item("Billrecvdocrun") + 1)
                End If
            End If
            mySqldr.Close()

            '*** ค้นว่าลูกค้าจัดประเภทภาษีแบบไหน ***
            Dim Taxtype As String = ""

            Dim Ds_SearchCheck          As DataSet
            Dim Dta_SearchCheck         As DataTable

            ' Card type index 0 selects the Arcardhead and View_arcard tables. Every other index
            ' takes the Else branch, which uses the Arcredithead and View_arcredit tables and
            ' their differently named columns.
            If ComboCardtype.SelectedIndex = 0 Then
                '*** หารูปแบบการคิดภาษี Taxcalctype
                '	--> 1 = ดอกเบี้ย
                '	--> 2 = เงินต้น
                '	--> 3 = เงินต้นและดอกเบี้ย
                mCmd = "Select * From Arcardhead  Where Contractno=" & mContractParam & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mCmd
                    .Connection = myConn
                    ' The parameter is added to the shared myCmd and removed by Parameters.Clear
                    ' once the reader is closed. Without that, the next query on myCmd would carry
                    ' a second @Contractno.
                    .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtTaxcalctype.Text = mySqldr.Item("Taxcalctype")
                    ' If no head row exists, Taxtype stays empty, no tax branch below matches, and
                    ' the tax base starts at zero.
                    Taxtype = mySqldr.Item("Taxcalctype")
                End If
                mySqldr.Close()
                myCmd.Parameters.Clear()


                '***********************************
                '*** ต้องมาดูย้อนว่าจ่ายไปแล้วหรือยัง ***
                '************************************

                mCmd = "Select * From View_arcard   Where ContractNo = " & mContractParam & " And  Dateline <=  " & SeekDate(Me.TxtDays.DateTime) &
                    " And Status = 'N' Order By Dateline "

                ' Each provider gets a fresh adapter and command on the same open connection. Only
                ' the contract number is bound as a parameter; the cutoff date is written into the
                ' SQL text through SeekDate. Rows come back ordered by Dateline, so the first row
                ' is the earliest unpaid installment and the last is the latest one due by the
                ' TxtDays date.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mCmd, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mCmd, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mCmd, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                Ds_SearchCheck = New DataSet()
                ' Fill runs on a connection that is already open, and that connection stays open
                ' for the later queries.
                myAdapter.Fill(Ds_SearchCheck, "View_chkcard")
                Dta_SearchCheck = Ds_SearchCheck.Tables("View_chkcard")
                '
                ' ถ้าไม่มีเลย คัดลอกอันเดิมมาก่อน แต่เอาเฉพาะงวดแรกเท่านั้น
                '
                If Dta_SearchCheck.Rows.Count = 0 Then
                    ' When nothing is due yet, the earliest unpaid installment by Item is copied
                    ' in as one synthetic row, so the loop below still finds a start and an end. A
                    ' Lastitem of 0 means the contract has no unpaid installment, and the method
                    ' exits.
                    Dim Lastitem As Integer
                    Lastitem = 0
                    mCmd = "Select * From View_arcard  Where Contractno=" & mContractParam & " " &
                                  "And Status='N' Order by Item"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mCmd
                        .Connection = myConn
                        .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                        mySqldr = .ExecuteReader()
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' Only the first row of this reader is used, because the query orders by
                        ' Item and the lowest unpaid item is wanted.
                        Lastitem = mySqldr.Item("Item")
                        mLoan_pay = mySqldr.Item("Loan_pay")
                        mInterres_pay = mySqldr.Item("Interres_pay")
                        mVat_pay = mySqldr.Item("Vat_pay")

                    End If
                    mySqldr.Close()
                    myCmd.Parameters.Clear()
                    If Lastitem = 0 Then Exit Sub

                    Dim newRowss As DataRow = Dta_SearchCheck.NewRow()
                    newRowss("Item") = Lastitem
                    newRowss("Loan_pay") = mLoan_pay
                    newRowss("Interres_pay") = mInterres_pay
                    newRowss("Vat_pay") = mVat_pay
                    Dta_SearchCheck.Rows.Add(newRowss)

                End If


                ' Only the first and last rows matter here, and any rows in between are ignored.
                ' The first row gives the starting item and the per-installment amounts. The last
                ' row gives the ending item. With a single row, both come from that row.
                For mRowCont As Integer = 0 To Dta_SearchCheck.Rows.Count - 1

                    If mRowCont = 0 Then

                        mItem = Dta_SearchCheck.Rows(mRowCont)("Item")
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Item"), mItem)
                        mLoan_pay = Dta_SearchCheck.Rows(mRowCont)("Loan_pay")
                        mInterres_pay = Dta_SearchCheck.Rows(mRowCont)("Interres_pay")
                        mVat_pay = Dta_SearchCheck.Rows(mRowCont)("Vat_pay")

                    End If

                    If mRowCont = Dta_SearchCheck.Rows.Count - 1 Then
                        mItemEnd = Dta_SearchCheck.Rows(mRowCont)("Item")
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Itemend"), mItemEnd)

                    End If

                Next


                '*** เขียน Part ***
                ItemQuan = mItemEnd - mItem + 1

                ' Quantity is ItemEnd minus Item plus one, counted by item number rather than by
                ' rows; for example, items 3 to 5 give 3. A single installment gives part text
                ' such as mPartdes followed by 4, and a range gives mPartbegin 3 mPartend 5.
                If mItem = mItemEnd Then
                    If myLanguage = "TH" Then
                        mPartText = mPartdes & " " & mItem & " "
                    Else
                        mPartText = mPartdes & " " & mItem & " "
                    End If

                Else
                    If myLanguage = "TH" Then
                        mPartText = mPartbegin & " " & mItem & " " & mPartend & " " & mItemEnd & " "
                    Else
                        mPartText = mPartbegin & " " & mItem & " " & mPartend & " " & mItemEnd & " "
                    End If
                End If

                ' The row's count cell gets the same quantity that multiplies the amounts below.
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Itemquan"), ItemQuan)

                ' The last installment's Dateline becomes the billing date. If that row is
                ' missing, mBilldate keeps today's date.
                mCmd = "Select * From View_arcard  " &
                       "Where Contractno=" & mContractParam & " And Item=" & mItemEnd & ""
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mCmd
                    .Connection = myConn
                    .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mBilldate = mySqldr("Dateline")
                End If
                mySqldr.Close()
                myCmd.Parameters.Clear()

                ' The payable money comes from CalcPaymoney for unpaid ("N") installments up to
                ' the billing date, on the same open connection.
                PMoney = CalcPaymoney(myConn, TxtContractno.Text, mBilldate, "N")

                ' คำนวณภาษีล่าสุด ตามการจ่ายที่ ItemEnd
                TxtTaxcalc.Value = 0

                ' Tax base by Taxtype: 1 uses interest, 2 uses principal and 3 uses both, each
                ' times the quantity. For example, principal 1000, interest 150 and 3 installments
                ' under type 3 give 3000 + 450 = 3450. Any other Taxtype leaves the base at 0.
                If Taxtype = "1" Then
                    '*** ต้องคูณด้วยจำนวนงวด
                    TxtTaxcalc.Value = Math.Round(mInterres_pay * ItemQuan, 2)
                Else
                    If Taxtype = "2" Then
                        TxtTaxcalc.Value = Math.Round(mLoan_pay * ItemQuan, 2)
                    Else
                        If Taxtype = "3" Then
                            TxtTaxcalc.Value = Math.Round((mLoan_pay * ItemQuan) + (mInterres_pay * ItemQuan), 2)
                        End If
                    End If
                End If

                ' In the card branch, the first installment's principal and interest are
                ' multiplied by the quantity, so every installment in the range is treated as that
                ' same amount.
                TxtLoanpay.Value = (mLoan_pay * ItemQuan)
                TxtInterrespay.Value = (mInterres_pay * ItemQuan)

                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), mPartText)
                ' Both tax-type cases put PMoney into the Paymoney cell.
                If Mid(Me.ComboTaxtype.Text, 1, 1) = "2" Then
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paymoney"), PMoney)
                Else
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paymoney"), PMoney)
                End If

                ' The split cells are also first-installment amounts times the quantity. Vat
                ' appears here, but it does not feed the tax base above.
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Loan_paymoney"), mLoan_pay * ItemQuan)
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Interres_paymoney"), mInterres_pay * ItemQuan)
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Vat_paymoney"), mVat_pay * ItemQuan)
                Me.GridViewDetail.UpdateTotalSummary()

                ' The fine is calculated as of the TxtDays date and added to the tax base before
                ' the greater-than-zero test. A zero fine therefore changes nothing and adds no
                ' row.
                mFineAmount = CalcFine(myConn, TxtContractno.Text, TxtDays.DateTime)

                ' เพิ่มภาษีอากร จากค่าปรับ
                TxtTaxcalc.Value = Math.Round(TxtTaxcalc.Value + mFineAmount, 2)

                '*** คำนวณค่าปรับ ***
                If mFineAmount > 0 Then


                    ' The fine row repeats the installment range and quantity but holds only the
                    ' fine amount, with principal, interest and vat set to zero.
                    Me.GridViewDetail.AddNewRow()

                    If myLanguage = "TH" Then
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), "ค่าปรับ")
                    Else
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paytype"), "02 = Fines")
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), "Fines")
                    End If
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Item"), mItem)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Itemend"), mItemEnd)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Itemquan"), ItemQuan)

                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paymoney"), mFineAmount)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    '
                    ' ต้องเพิ่ม Row อีกตัวเพื่อูให้เห็นข้อมูลล่าสุด ไม่ ะั้นจะทับคาเดีม
                    '
                    Me.GridViewDetail.AddNewRow()
                    ' After the extra AddNewRow, the focused row is the blank row just created.
                    ' Deleting it removes the blank and leaves the fine row committed.
                    Me.GridViewDetail.DeleteRow(Me.GridViewDetail.FocusedRowHandle)
                End If

                '*** คำนวณค่าบริการ ***
                mServiceAmount = CalcService(myConn, TxtContractno.Text)

                ' เพิ่มภาษีอากร จากค่าบริการ
                TxtTaxcalc.Value = Math.Round(TxtTaxcalc.Value + mServiceAmount, 2)

                If mServiceAmount > 0 Then

                    ' The service row has the same shape as the fine row, with paytype 10 and only
                    ' its own amount.
                    Me.GridViewDetail.AddNewRow()

                    If myLanguage = "TH" Then
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paytype"), "10 = ค่าติดตาม")
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), "ค่าติดตาม")
                    Else
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paytype"), "10 = Trace")
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), "Trace")
                    End If

                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Item"), mItem)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Itemend"), mItemEnd)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Itemquan"), ItemQuan)

                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paymoney"), mServiceAmount)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    '
                    ' ต้องเพิ่ม Row อีกตัวเพื่อูให้เห็นข้อมูลล่าสุด ไม่ ะั้นจะทับคาเดีม
                    '
                    Me.GridViewDetail.AddNewRow()
                    ' Same add-then-delete step: the service row is committed, and the blank row
                    ' is discarded.
                    Me.GridViewDetail.DeleteRow(Me.GridViewDetail.FocusedRowHandle)
                End If

                ' This add-then-delete step also commits the last edited row when no fine or
                ' service row was added, so the main installment row is included in the summary.
                If Me.GridViewDetail.RowCount > 0 Then
                    Me.GridViewDetail.AddNewRow()
                    Me.GridViewDetail.DeleteRow(Me.GridViewDetail.FocusedRowHandle)
                    Me.GridViewDetail.UpdateTotalSummary()

                End If

                Me.GridViewDetail.UpdateTotalSummary()
                ' The total comes from the grid's Paymoney column summary, so it covers every
                ' committed row. Net amount is total minus both reductions; for example, 3450 + 50
                ' fine - 100 - 0 gives 3400.
                TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue
                TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value

                ' The deposit is shown separately and is not subtracted from the net amount here.
                TxtDepositmoney.Value = CalcDeposit(myConn, TxtContractno.Text)

            Else

                ' **************************
                ' *** คำนวณสำหรับ Crdeit ***
                ' **************************


                '*** หารูปแบบการคิดภาษี Taxcalctype
                '	--> 1 = ดอกเบี้ย
                '	--> 2 = เงินต้น
                '	--> 3 = เงินต้นและดอกเบี้ย
                mCmd = "Select * From Arcredithead  Where Contractno=" & mContractParam & " "
                ' The credit branch follows the same steps, but its views name the columns
                ' Loanpay, Interrespay and Taxpay instead of Loan_pay, Interres_pay and Vat_pay.
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mCmd
                    .Connection = myConn
                    .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtTaxcalctype.Text = mySqldr.Item("Taxcalctype")
                    Taxtype = mySqldr.Item("Taxcalctype")

                End If
                mySqldr.Close()
                myCmd.Parameters.Clear()


                '***********************************
                '*** ต้องมาดูย้อนว่าจ่ายไปแล้วหรือยัง ***
                '************************************

                mCmd = "Select * From View_arcredit   Where ContractNo = " & mContractParam & " And  Dateline <=  " & SeekDate(Me.TxtDays.DateTime) &
                       " And Status = 'N' Order By Dateline "

                ' Same due-by-date lookup as the card branch, ordered by Dateline, against the
                ' credit view.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mCmd, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mCmd, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mCmd, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                Ds_SearchCheck = New DataSet()
                myAdapter.Fill(Ds_SearchCheck, "View_chkcard")
                Dta_SearchCheck = Ds_SearchCheck.Tables("View_chkcard")
                '
                ' ถ้าไม่มีเลย คัดลอกอันเดิมมาก่อน แต่เอาเฉพาะงวดแรกเท่านั้น
                '
                If Dta_SearchCheck.Rows.Count = 0 Then
                    Dim Lastitem As Integer
                    Lastitem = 0
                    ' Fallback to the earliest unpaid credit installment, read with the credit
                    ' column names, when nothing is due by the date.
                    mCmd = "Select * From View_arcredit  Where Contractno=" & mContractParam & " " & "And Status='N' Order by Item"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mCmd
                        .Connection = myConn
                        .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                        mySqldr = .ExecuteReader()
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Lastitem = mySqldr.Item("Item")
                        mLoan_pay = mySqldr.Item("Loanpay")
                        mInterres_pay = mySqldr.Item("Interrespay")
                        mVat_pay = mySqldr.Item("Taxpay")

                    End If
                    mySqldr.Close()
                    myCmd.Parameters.Clear()
                    If Lastitem = 0 Then Exit Sub

                    Dim newRowss As DataRow = Dta_SearchCheck.NewRow()
                    newRowss("Item") = Lastitem
                    newRowss("Loanpay") = mLoan_pay
                    newRowss("Interrespay") = mInterres_pay
                    newRowss("Taxpay") = mVat_pay
                    Dta_SearchCheck.Rows.Add(newRowss)

                End If


                ' As in the card branch, only the first and last rows set the item range. Here the
                ' first-row amounts are provisional, because the sums below replace them.
                For mRowCont As Integer = 0 To Dta_SearchCheck.Rows.Count - 1

                    If mRowCont = 0 Then

                        mItem = Dta_SearchCheck.Rows(mRowCont)("Item")
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Item"), mItem)
                        mLoan_pay = Dta_SearchCheck.Rows(mRowCont)("Loanpay")
                        mInterres_pay = Dta_SearchCheck.Rows(mRowCont)("Interrespay")
                        mVat_pay = Dta_SearchCheck.Rows(mRowCont)("Taxpay")

                    End If

                    If mRowCont = Dta_SearchCheck.Rows.Count - 1 Then
                        mItemEnd = Dta_SearchCheck.Rows(mRowCont)("Item")
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Itemend"), mItemEnd)

                    End If

                Next


                '*** เขียน Part ***
                ItemQuan = mItemEnd - mItem + 1

                ' Part text follows the same rule as the card branch: one item, or a "begin … end"
                ' range.
                If mItem = mItemEnd Then
                    If myLanguage = "TH" Then
                        mPartText = mPartdes & " " & mItem & " "
                    Else
                        mPartText = mPartdes & " " & mItem & " "
                    End If

                Else
                    If myLanguage = "TH" Then
                        mPartText = mPartbegin & " " & mItem & " " & mPartend & " " & mItemEnd & " "
                    Else
                        mPartText = mPartbegin & " " & mItem & " " & mPartend & " " & mItemEnd & " "
                    End If
                End If

                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Itemquan"), ItemQuan)

                ' The due date of the last credit installment becomes the billing date.
                mCmd = "Select * From View_arcredit  " & "Where Contractno=" & mContractParam & " And Item=" & mItemEnd & ""
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mCmd
                    .Connection = myConn
                    .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mBilldate = mySqldr("Dateline")
                End If
                mySqldr.Close()
                myCmd.Parameters.Clear()

                '*** Summary ทั้งหมด เอามาค้น

                mCmd = "Select Sum(Paymoney) AS Paymoneys, Sum(Loanpay) AS Loanpays, Sum(Interrespay) AS Interrespays, Sum(Taxpay) AS Taxpays "
                mCmd = mCmd & " From View_arcredit "
                ' The credit branch sums the real amounts of every installment from Item to
                ' ItemEnd rather than multiplying one installment by the quantity, so unequal
                ' installments are totalled exactly.
                mCmd = mCmd & " Where ContractNo = " & mContractParam & " And  Item Between " & mItem & " And " & mItemEnd & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mCmd
                    .Connection = myConn
                    .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then


                    ' SUM over no matching rows returns NULL. Each DBNull check then keeps the
                    ' earlier first-row value instead of failing the conversion.
                    If Not IsDBNull(mySqldr("Paymoneys")) Then PMoney = mySqldr("Paymoneys")
                    If Not IsDBNull(mySqldr("Loanpays")) Then
                        mLoan_pay = mySqldr("Loanpays")
                        TxtLoanpay.Value = mySqldr("Loanpays")
                    End If

                    If Not IsDBNull(mySqldr("Interrespays")) Then
                        mInterres_pay = mySqldr("Interrespays")
                        Me.TxtInterrespay.Value = mySqldr("Interrespays")
                    End If

                    If Not IsDBNull(mySqldr("Taxpays")) Then
                        mVat_pay = mySqldr("Taxpays")

                    End If

                End If
                mySqldr.Close()
                myCmd.Parameters.Clear()

                '*** ค้นจำนวนภาษี มาจากยอด Summary

                TxtTaxcalc.Value = 0
                ' The tax base uses the summed amounts directly, with no quantity factor; for
                ' example, summed interest of 450 under type 1 gives 450.
                If Taxtype = "1" Then
                    TxtTaxcalc.Value = Math.Round(mInterres_pay, 2)
                Else
                    If Taxtype = "2" Then
                        TxtTaxcalc.Value = Math.Round(mLoan_pay, 2)
                    Else
                        If Taxtype = "3" Then
                            TxtTaxcalc.Value = Math.Round(mLoan_pay + mInterres_pay, 2)
                        End If
                    End If
                End If

                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), mPartText)

                ' The credit Paymoney cell is the summed principal plus interest, not PMoney.
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paymoney"), mLoan_pay + mInterres_pay)
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Loan_paymoney"), mLoan_pay)
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Interres_paymoney"), mInterres_pay)
                Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Vat_paymoney"), mVat_pay)

                Me.GridViewDetail.UpdateTotalSummary()
                ' The credit fine uses CalcFineCredit with the same date and adds to the tax base
                ' the same way.
                mFineAmount = CalcFineCredit(myConn, TxtContractno.Text, TxtDays.DateTime)

                ' เพิ่มภาษีอากร จากค่าปรับ
                TxtTaxcalc.Value = Math.Round(TxtTaxcalc.Value + mFineAmount, 2)

                '*** คำนวณค่าปรับ ***
                If mFineAmount > 0 Then


                    ' The credit fine row is built exactly like the card fine row.
                    Me.GridViewDetail.AddNewRow()

                    If myLanguage = "TH" Then
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), "ค่าปรับ")
                    Else
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paytype"), "02 = Fines")
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), "Fines")
                    End If
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Item"), mItem)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Itemend"), mItemEnd)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Itemquan"), ItemQuan)

                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paymoney"), mFineAmount)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    '
                    ' ต้องเพิ่ม Row อีกตัวเพื่อูให้เห็นข้อมูลล่าสุด ไม่ ะั้นจะทับคาเดีม
                    '
                    Me.GridViewDetail.AddNewRow()
                    ' Commits the fine row, then discards the blank row created for that purpose.
                    Me.GridViewDetail.DeleteRow(Me.GridViewDetail.FocusedRowHandle)
                End If

                '*** คำนวณค่าบริการ ***
                mServiceAmount = CalcServiceCredit(myConn, TxtContractno.Text)

                ' เพิ่มภาษีอากร จากค่าบริการ
                TxtTaxcalc.Value = Math.Round(TxtTaxcalc.Value + mServiceAmount, 2)

                If mServiceAmount > 0 Then


                    Me.GridViewDetail.AddNewRow()

                    If myLanguage = "TH" Then
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paytype"), "10 = ค่าติดตาม")
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), "ค่าติดตาม")
                    Else
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paytype"), "10 = Trace")
                        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), "Trace")
                    End If

                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Item"), mItem)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Itemend"), mItemEnd)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Itemquan"), ItemQuan)

                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paymoney"), mServiceAmount)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    '
                    ' ต้องเพิ่ม Row อีกตัวเพื่อูให้เห็นข้อมูลล่าสุด ไม่ ะั้นจะทับคาเดีม
                    '
                    Me.GridViewDetail.AddNewRow()
                    ' Commits the service row, then discards the blank row.
                    Me.GridViewDetail.DeleteRow(Me.GridViewDetail.FocusedRowHandle)
                End If

                '*** ลบแถวสุดท้ายของรายการ ***
                If Me.GridViewDetail.RowCount > 0 Then
                    ' Commits the main credit row when no extra rows followed it.
                    Me.GridViewDetail.AddNewRow()
                    Me.GridViewDetail.DeleteRow(Me.GridViewDetail.FocusedRowHandle)
                    Me.GridViewDetail.UpdateTotalSummary()

                End If
                Me.GridViewDetail.UpdateTotalSummary()
                ' Net total follows the same formula as in the card branch.
                TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue
                TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value

                ' The deposit for a credit contract comes from CalcDepositCredit.
                TxtDepositmoney.Value = CalcDepositCredit(myConn, TxtContractno.Text)
            End If
            '*** คำนวณ ภาษีของ ใบเสร็จหลัก
            CalTax()
            ' CalTax has just run on the still-open connection. Close is called again in Catch and
            ' Finally, and closing an already closed ADO.NET connection has no effect.
            myConn.Close()
        Catch ex As Exception

            ' On any error, the message is shown with the mErrorMsg prefix, and the grid keeps
            ' whatever rows were already written.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            ' Restores mChkLoop on every exit path, including the early Exit Sub calls inside the
            ' Try.
            mChkLoop = True
            myConn.Close()
        End Try

    End Sub

#End Region

End Class
