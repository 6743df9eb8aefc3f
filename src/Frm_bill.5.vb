Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraEditors

Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves edits to an existing bill, identified by TxtRefNo, inside one transaction. It
    ''' validates the form, checks that the card can still be edited and calls RecallData. It then
    ''' rewrites Billhead, replaces the Billdetail and Billpay rows, marks paid installments and
    ''' services, and applies deposit money. It closes the card when no unpaid installment remains,
    ''' logs the edit and commits. Any exception rolls all of it back.
    ''' </summary>
    Private Sub EditData()
        Dim i, j, k As Integer
        Dim mSumPaybymoney As Decimal
        Dim mSQL, mCardstatus As String
        Dim mDays As Date

        ' When mCanedit is "N", nothing is validated or written.
        If (mCanedit = "N") Then
            Exit Sub
        End If

        ' Picks the provider pair from myDatabasetype: 0 uses OleDb, 1 uses SqlClient and 2 uses
        ' the MySQL connector. SqlText builds its parameters from myCmd, so this pair must exist
        ' before any SQL text is assembled.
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

        i = 0
        j = 0
        k = 0
        mSQL = ""
        mSumPaybymoney = 0

        ' Recomputes the footer totals so the summary read next matches the current payment rows
        ' rather than an earlier value.
        With GridViewPay
            .UpdateTotalSummary()
        End With
        ' mSumPaybymoney is the sum of the Paybymoney column over the payment grid, and it is
        ' compared with TxtRealpay below.
        mSumPaybymoney = Paybymoney.SummaryItem.SummaryValue


        ' The checks run in order and only the first failure is shown: contract number, document
        ' number, reference number, then the payment balance. Example: payment rows of 700 and 300
        ' sum to 1000, so Realpay must be exactly 1000, or mWarningMsg6 is shown and nothing is
        ' saved.
        If (TxtContractno.Text.Length() = 0) Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf (TxtDocno.Text.Length() = 0) Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf (TxtRefNo.Text.Length() = 0) Then
            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf (mSumPaybymoney <> TxtRealpay.Value) Then
            MessageBox.Show(mWarningMsg6, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' Answering No leaves the database untouched. The Try below is never entered, so its
            ' Finally, which switches the form mode, does not run either.
            If (MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No) Then
                Exit Sub
            End If

            Try

                ' Reopens from myStrConn even if an earlier operation left the connection open, so
                ' the transaction below starts on a fresh session.
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With

                ' Every later statement sets .Transaction to myTr. SqlClient refuses to run a
                ' command on a connection with a pending local transaction unless the command is
                ' enlisted, and enlisting keeps all writes in one commit or rollback.
                myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

                ' Index 0 of ComboCardtype uses the Arcard tables, and any other index uses the
                ' Arcredit tables. The same split repeats for installment marking and for closing
                ' the card.
                If (ComboCardtype.SelectedIndex = 0) Then
                    'บัตรลูกค้า
                    myCmd.Parameters.Clear()
                    ' Parameters are cleared just before each statement is assembled, because
                    ' SqlText appends to myCmd.Parameters while the text is built. Parameters left
                    ' over from an earlier statement would shift the placeholders.
                    mSQL = "Select * From Arcardhead " & _
                        "Where Contractno=" & SqlText(TxtContractno.Text)
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With

                    ' Only the first matching header row is examined. When no header row exists,
                    ' the status check is skipped and the edit continues.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mCardstatus = mySqldr.Item("Cardstatus")
                        ' Cardstatus 2, 3, 5 or 7 blocks the edit. This method itself writes
                        ' status 2 when every installment is paid, so a bill that closed its card
                        ' cannot be edited again here. Exit Sub inside the Try skips the commit,
                        ' and the Finally still runs.
                        If (mCardstatus = "2") Or (mCardstatus = "3") _
                        Or (mCardstatus = "5") Or (mCardstatus = "7") _
                        Then
                            MessageBox.Show(mWarningMsg4, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            mySqldr.Close()
                            Exit Sub
                        End If
                    End If
                    mySqldr.Close()
                Else
                    'บัตรเจ้าหนี้
                    myCmd.Parameters.Clear()
                    mSQL = "Select * From Arcredithead " & _
                        "Where Contractno=" & SqlText(TxtContractno.Text)
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mCardstatus = mySqldr.Item("Cardstatus")
                        ' Applies the same blocking status rule as the Arcardhead branch, here to
                        ' Arcredithead.
                        If (mCardstatus = "2") Or (mCardstatus = "3") _
                        Or (mCardstatus = "5") Or (mCardstatus = "7") _
                        Then
                            MessageBox.Show(mWarningMsg4, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            mySqldr.Close()
                            Exit Sub
                        End If
                    End If
                    mySqldr.Close()
                End If
                '======================== กลับค่ารายการเก่า เพื่อไปดำเนินการต่อ ============================================
                myCmd.Parameters.Clear()
                ' RecallData receives the open transaction together with the contract and
                ' reference numbers. It is called before Billhead and the detail tables are
                ' rewritten below.
                RecallData(myTr, TxtContractno.Text, TxtRefNo.Text)

                Dim mArtaxid, mArbranchcode As String

                mArtaxid = ""
                mArbranchcode = ""

                'ดึงเลขทะเบียน กับ สาขา จากตาราง History
                myCmd.Parameters.Clear()
                ' Artaxid and Arbranchcode come from the first Arhistory row that matches
                ' TxtIDCard. With no match, both stay empty strings and are written to Billhead
                ' that way.
                mSQL = "Select * From Arhistory " & _
                       "Where IDCard=" & SqlText(TxtIDCard.Text) & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mArtaxid = mySqldr.Item("Artaxid")
                    mArbranchcode = mySqldr.Item("Arbranchcode")
                End If
                mySqldr.Close()

                'ปรับปรุง Billhead
                myCmd.Parameters.Clear()
                ' Every header column is overwritten from the form, keyed by RefNo, and Billstatus
                ' is set to '1' whatever it was before. Text fields go through SqlText, while
                ' numbers and the CheckDate result are concatenated directly, so placeholder order
                ' equals the order of the SqlText calls.
                mSQL = "Update Billhead Set  "
                mSQL = mSQL & "Days='" & CheckDate(TxtDays.DateTime) & "',"
                ' Cardtype, Taxtype and Artype store only the first character of the combo text.
                ' For example, a combo text starting with "1" stores "1".
                mSQL = mSQL & "Cardtype=" & SqlText(Mid(ComboCardtype.Text, 1, 1)) & ","
                mSQL = mSQL & "Contractno=" & SqlText(TxtContractno.Text) & ","
                mSQL = mSQL & "IDCard=" & SqlText(TxtIDCard.Text) & ","
                mSQL = mSQL & "Artitle=" & SqlText(TxtArtitle.Text) & ","
                mSQL = mSQL & "Arname=" & SqlText(TxtArname.Text) & ","
                mSQL = mSQL & "Araddr1=" & SqlText(TxtAraddr1.Text) & ","
                mSQL = mSQL & "Araddr2=" & SqlText(TxtAraddr2.Text) & ","
                mSQL = mSQL & "Artel=" & SqlText(TxtArtel.Text) & ","
                mSQL = mSQL & "Artaxid=" & SqlText(mArtaxid) & ","
                mSQL = mSQL & "Arbranchcode=" & SqlText(mArbranchcode) & ","
                mSQL = mSQL & "Taxtype=" & SqlText(Mid(ComboTaxtype.Text, 1, 1)) & ","
                mSQL = mSQL & "Taxrate=" & TxtTaxrate.Value & ","
                mSQL = mSQL & "Artype=" & SqlText(Mid(ComboArtype.Text, 1, 1)) & ","
                mSQL = mSQL & "Docno=" & SqlText(TxtDocno.Text) & ","
                mSQL = mSQL & "Totalpay=" & TxtTotalpay.Value & ","
                mSQL = mSQL & "Totalreduce=" & TxtTotalreduce.Value & ","
                mSQL = mSQL & "Reduceclose=" & TxtReduceclose.Value & ","
                mSQL = mSQL & "Totalamount=" & TxtTotalamount.Value & ","
                mSQL = mSQL & "Totaltrade=" & TxtTotaltrade.Value & ","
                mSQL = mSQL & "Totaltax=" & TxtTotaltax.Value & ","
                mSQL = mSQL & "Totalall=" & TxtTotalall.Value & ","
                mSQL = mSQL & "Depositmoney=" & TxtDepositmoney.Value & ","
                mSQL = mSQL & "Realpay=" & TxtRealpay.Value & ","
                mSQL = mSQL & "Usercode=" & SqlText(TxtUsercode.Text) & ","
                mSQL = mSQL & "Username=" & SqlText(TxtUsername.Text) & ","
                mSQL = mSQL & "Comments=" & SqlText(TxtComments.Text) & ","
                mSQL = mSQL & "Billstatus='1' "
                mSQL = mSQL & " Where RefNo=" & SqlText(TxtRefNo.Text) & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With

                '=================================== Detail ==========================================================
                'ลบรายการของเก่าออกมาก่อน แล้วไล่เพิ่มเข้าไปใหม่
                myCmd.Parameters.Clear()
                ' Details are replaced, not merged. All Billdetail rows for this RefNo are deleted
                ' and the grid rows are inserted again, so rows removed in the grid also disappear
                ' from the table.
                mSQL = "Delete From Billdetail " & _
                       "Where RefNo=" & SqlText(TxtRefNo.Text) & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With

                ' Rows are walked by moving the focused row with MoveNext and reading
                ' GetFocusedRowCellValue, so RowCount and the focus order decide which rows are
                ' saved. MoveFirst at the end leaves the focus on the first row.
                With GridViewDetail
                    .MoveFirst()
                    For i = 0 To GridViewDetail.RowCount - 1
                        ' A row whose Paymoney is 0 is not inserted and does not mark any
                        ' installment or service.
                        If (GridViewDetail.GetFocusedRowCellValue("Paymoney") <> 0) Then
                            myCmd.Parameters.Clear()
                            ' Only RefNo, Paytype and Part become parameters; Item, Itemend,
                            ' Itemquan and the four money columns are concatenated as values.
                            ' Paytype is cut to its first two characters, and that code also
                            ' drives the installment and service branches below.
                            mSQL = "INSERT INTO Billdetail ( RefNo, Paytype, Item, Itemend,Itemquan,Part,Paymoney,Loan_paymoney, "
                            mSQL = mSQL & " Interres_paymoney,Vat_paymoney ) Values (" & SqlText(TxtRefNo.Text) & ","
                            mSQL = mSQL & "" & SqlText(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2)) & ","
                            mSQL = mSQL & "" & GridViewDetail.GetFocusedRowCellValue("Item") & ","
                            mSQL = mSQL & "" & GridViewDetail.GetFocusedRowCellValue("Itemend") & ","
                            mSQL = mSQL & "" & GridViewDetail.GetFocusedRowCellValue("Itemquan") & ","
                            mSQL = mSQL & "" & SqlText(GridViewDetail.GetFocusedRowCellValue("Part")) & ","
                            mSQL = mSQL & "" & GridViewDetail.GetFocusedRowCellValue("Paymoney") & ","
                            mSQL = mSQL & "" & GridViewDetail.GetFocusedRowCellValue("Loan_paymoney") & ","
                            mSQL = mSQL & "" & GridViewDetail.GetFocusedRowCellValue("Interres_paymoney") & ","
                            mSQL = mSQL & "" & GridViewDetail.GetFocusedRowCellValue("Vat_paymoney") & ")"

                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mSQL
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With

                            '==================================== Update ว่าจ่ายถึงงวดไหนบ้าง =========================================

                            If (ComboCardtype.SelectedIndex = 0) Then   ' ============================== บัตรลูกค้า
                                ' Paytype code "01" marks each installment of the contract whose
                                ' Item lies between the row's Item and Itemend, inclusive. Each
                                ' one gets Status 'Y', this RefNo and the bill date as Daypay. For
                                ' example, Item 3 and Itemend 5 mark installments 3, 4 and 5.
                                If (Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "01") Then 'ค่างวด ============
                                    myCmd.Parameters.Clear()
                                    mSQL = "Update Arcarddetail " & _
                                    "Set Status='Y',RefNo=" & SqlText(TxtRefNo.Text) & ",Daypay='" & CheckDate(TxtDays.DateTime) & "'"
                                    mSQL = mSQL & " Where Contractno=" & SqlText(TxtContractno.Text) & " And "
                                    mSQL = mSQL & "Item Between  " & GridViewDetail.GetFocusedRowCellValue("Item") & " And " & GridViewDetail.GetFocusedRowCellValue("Itemend") & " "
                                    With myCmd
                                        .CommandType = CommandType.Text
                                        .CommandText = mSQL
                                        .Connection = myConn
                                        .Transaction = myTr
                                        .ExecuteNonQuery()
                                    End With
                                    '============================== Update จำนวนวันในแต่ละงวด =============================
                                    'ดึงค่าจ่ายแต่ละงวดมาก่อน
                                    myCmd.Parameters.Clear()
                                    ' Rereads the same Item range to get each installment's
                                    ' Dateline, because Totalday is computed per installment.
                                    mSQL = "Select * From Arcarddetail " & _
                                    "Where Contractno=" & SqlText(TxtContractno.Text) & " And "
                                    mSQL = mSQL & "Item Between  " & GridViewDetail.GetFocusedRowCellValue("Item") & " And " & GridViewDetail.GetFocusedRowCellValue("Itemend") & " "
                                    With myCmd
                                        .CommandType = CommandType.Text
                                        .CommandText = mSQL
                                        .Connection = myConn
                                        .Transaction = myTr
                                        mySqldr = .ExecuteReader
                                    End With
                                    Dim mTotalday As Decimal = 0
                                    ' The arrays hold at most 101 rows, at indexes 0 to 100, and k
                                    ' ends as the number of rows read.
                                    Dim mRefDay(100) As Date
                                    Dim mItem(100) As Integer
                                    j = 0
                                    k = 0
                                    Do While mySqldr.Read()
                                        mRefDay(k) = mySqldr.Item("Dateline")
                                        mItem(k) = mySqldr.Item("Item")
                                        k = k + 1
                                    Loop
                                    mySqldr.Close()

                                    For j = 0 To k
                                        mDays = mRefDay(j)
                                        ' Totalday is the day count from the installment's
                                        ' Dateline to the bill date, minus myDayadj. Example: a
                                        ' Dateline 10 days before TxtDays with myDayadj 1 gives 9,
                                        ' and a Dateline after the bill date gives a negative
                                        ' value.
                                        mTotalday = DateDiff("d", mDays, TxtDays.DateTime) - myDayadj
                                        myCmd.Parameters.Clear()
                                        mSQL = "Update Arcarddetail Set Totalday=" & mTotalday & ""
                                        mSQL = mSQL & " Where Contractno=" & SqlText(TxtContractno.Text) & " And Item=" & mItem(j)
                                        With myCmd
                                            .CommandType = CommandType.Text
                                            .CommandText = mSQL
                                            .Connection = myConn
                                            .Transaction = myTr
                                            .ExecuteNonQuery()
                                        End With
                                    Next j                                  ' ของเดิม จ่ายถึงวันไหน ของใหม่ จ่ายถึงวันนี้
                                End If
                            Else                        ' ============================== บัตรเจ้าหนี้
                                If (Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "01") Then 'ค่างวด ============
                                    myCmd.Parameters.Clear()
                                    ' Marks the Item range in Arcreditdetail, the same way as the
                                    ' Arcarddetail branch.
                                    mSQL = "Update Arcreditdetail " & _
                                    "Set Status='Y',RefNo=" & SqlText(TxtRefNo.Text) & ",Daypay='" & CheckDate(TxtDays.DateTime) & "'"
                                    mSQL = mSQL & " Where Contractno=" & SqlText(TxtContractno.Text) & " And "
                                    mSQL = mSQL & "Item Between  " & GridViewDetail.GetFocusedRowCellValue("Item") & " And " & GridViewDetail.GetFocusedRowCellValue("Itemend") & " "
                                    With myCmd
                                        .CommandType = CommandType.Text
                                        .CommandText = mSQL
                                        .Connection = myConn
                                        .Transaction = myTr
                                        .ExecuteNonQuery()
                                    End With
                                    '============================== Update จำนวนวันในแต่ละงวด =============================
                                    'ดึงค่าจ่ายแต่ละงวดมาก่อน
                                    myCmd.Parameters.Clear()
                                    ' Rereads Dateline and updates Totalday as above, here against
                                    ' Arcreditdetail.
                                    mSQL = "Select * From Arcreditdetail " & _
                                    "Where Contractno=" & SqlText(TxtContractno.Text) & " And "
                                    mSQL = mSQL & "Item Between  " & GridViewDetail.GetFocusedRowCellValue("Item") & " And " & GridViewDetail.GetFocusedRowCellValue("Itemend") & " "
                                    With myCmd
                                        .CommandType = CommandType.Text
                                        .CommandText = mSQL
                                        .Connection = myConn
                                        .Transaction = myTr
                                        mySqldr = .ExecuteReader
                                    End With
                                    Dim mTotalday As Decimal = 0
                                    Dim mRefDay(100) As Date
                                    Dim mItem(100) As Integer
                                    j = 0
                                    k = 0
                                    Do While mySqldr.Read()
                                        mRefDay(k) = mySqldr.Item("Dateline")
                                        mItem(k) = mySqldr.Item("Item")
                                        k = k + 1
                                    Loop
                                    mySqldr.Close()

                                    For j = 0 To k
                                        mDays = mRefDay(j)
                                        mTotalday = DateDiff("d", mDays, TxtDays.DateTime) - myDayadj
                                        myCmd.Parameters.Clear()
                                        mSQL = "Update Arcreditdetail Set Totalday=" & mTotalday & ""
                                        mSQL = mSQL & " Where Contractno=" & SqlText(TxtContractno.Text) & " And Item=" & mItem(j)
                                        With myCmd
                                            .CommandType = CommandType.Text
                                            .CommandText = mSQL
                                            .Connection = myConn
                                            .Transaction = myTr
                                            .ExecuteNonQuery()
                                        End With
                                    Next j                                  ' ของเดิม จ่ายถึงวันไหน ของใหม่ จ่ายถึงวันนี้
                                End If
                            End If
                            ' Paytype code "10" runs for either card type. It marks every
                            ' Servicedetail row of every Servicehead document on this contract
                            ' with Status 'Y' and this RefNo, not just a range of rows.
                            If (Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "10") Then 'บริการ =============================
                                myCmd.Parameters.Clear()
                                mSQL = "Update Servicedetail " & _
                                    "Set Status='Y',RefNo=" & SqlText(TxtRefNo.Text)
                                mSQL = mSQL & " Where Docno in (Select Docno From Servicehead Where Contractno=" & SqlText(TxtContractno.Text) & ")"
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = mSQL
                                    .Connection = myConn
                                    .Transaction = myTr
                                    .ExecuteNonQuery()
                                End With
                            End If
                        End If

                        GridViewDetail.MoveNext()
                    Next
                    .MoveFirst()
                End With

                '=============================================== ตัดหนี้เงินฝาก ===============================================================
                If (TxtDepositmoney.Value > 0) Then

                    myCmd.Parameters.Clear()
                    ' Only open deposit rows (Status 'N') are read, ordered by Days and then Item,
                    ' so the allocation below uses the earliest deposits first.
                    mSQL = "Select * From Depositdetail  " & _
                        "Where Contractno=" & SqlText(TxtContractno.Text) & " And Status='N' Order By Days,Item"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With

                    Dim mItem(100) As Integer
                    Dim mDepositremain(100) As Decimal
                    Dim mCutdeposit(100), mRemoveDeposit As Decimal
                    Dim mContractno(100), mStatus(100) As String

                    ' mRemoveDeposit starts at the bill's deposit amount and shrinks as each row
                    ' absorbs part of it.
                    mRemoveDeposit = TxtDepositmoney.Value
                    j = 0
                    k = 0
                    Do While mySqldr.Read()
                        mItem(k) = mySqldr.Item("Item")
                        mContractno(k) = mySqldr.Item("Contractno")
                        mDepositremain(k) = mySqldr.Item("Depositremain")
                        mCutdeposit(k) = 0
                        mStatus(k) = "N"
                        k = k + 1
                    Loop
                    mySqldr.Close()

                    ' Each row in turn takes the smaller of its Depositremain and what is left,
                    ' and is flagged "Y". Example: 500 spread over rows with 300 and 400 remaining
                    ' cuts 300, then 200, leaving 0. Any further rows keep "N" and get no
                    ' Depositref entry.
                    For j = 0 To k - 1
                        If (mRemoveDeposit > 0) Then
                            If (mDepositremain(j) >= mRemoveDeposit) Then
                                mCutdeposit(j) = mRemoveDeposit
                            Else
                                mCutdeposit(j) = mDepositremain(j)
                            End If
                            mStatus(j) = "Y"
                            mRemoveDeposit = mRemoveDeposit - mCutdeposit(j)
                        End If
                    Next j

                    '============== บันทึกการ Cutdeposit
                    For j = 0 To k
                        ' Writes one Depositref row for each flagged deposit item, recording how
                        ' much this RefNo took from it.
                        If (mStatus(j) = "Y") Then
                            myCmd.Parameters.Clear()
                            mSQL = "Insert into Depositref(Contractno,Item,Refno,Itemcut) "
                            mSQL = mSQL & "Values(" & SqlText(mContractno(j)) & ","
                            mSQL = mSQL & "" & mItem(j) & ","
                            mSQL = mSQL & "" & SqlText(TxtRefNo.Text) & ","
                            mSQL = mSQL & "" & mCutdeposit(j) & ")"
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mSQL
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With
                        End If
                    Next j

                    Dim mItemcuts, mOldcutdeposit, mDeposit, mLastdeposit As Decimal
                    Dim mStatus2 As String

                    ' For each deposit item, the amount cut by this RefNo is summed from
                    ' Depositref and added to the stored Cutdeposit. Depositremain and Status are
                    ' then rewritten from the new total.
                    For j = 0 To k
                        mItemcuts = 0
                        mOldcutdeposit = 0
                        mDeposit = 0
                        mLastdeposit = 0
                        myCmd.Parameters.Clear()
                        ' SUM over no rows returns NULL, and the IsDBNull check then leaves
                        ' mItemcuts at 0.
                        mSQL = "Select Sum(Itemcut) As mItemcuts From Depositref Where RefNo=" & SqlText(TxtRefNo.Text) & " And Item=" & mItem(j) & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Transaction = myTr
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If Not (IsDBNull(mySqldr.Item("mItemcuts"))) Then
                                mItemcuts = mySqldr.Item("mItemcuts")
                            End If
                        End If
                        mySqldr.Close()
                        '=================== หายอดคงเหลือ 
                        myCmd.Parameters.Clear()
                        mSQL = "Select Cutdeposit,Deposit From Depositdetail " & _
                            "Where Contractno=" & SqlText(TxtContractno.Text) & " And Item=" & mItem(j) & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Transaction = myTr
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If Not (IsDBNull(mySqldr.Item("Cutdeposit"))) Then
                                mOldcutdeposit = mySqldr.Item("Cutdeposit")
                            End If
                            If Not (IsDBNull(mySqldr.Item("Deposit"))) Then
                                mDeposit = mySqldr.Item("Deposit")
                            End If
                        End If
                        mySqldr.Close()
                        ' Worked example: Deposit 1000, a stored Cutdeposit of 700 and 300 cut now
                        ' give Cutdeposit 1000, Depositremain 0 and Status 'Y'. A cut of 200 would
                        ' instead give 900, 100 and 'N'.
                        mOldcutdeposit = mOldcutdeposit + mItemcuts
                        mLastdeposit = mDeposit - mOldcutdeposit
                        '============================================================================

                        If (mLastdeposit <= 0) Then
                            mStatus2 = "Y"                  'หักจนหมดงวดนี้ให้ Status เป็น Y
                        Else
                            mStatus2 = "N"
                        End If

                        myCmd.Parameters.Clear()
                        mSQL = "Update Depositdetail Set Cutdeposit=" & mOldcutdeposit & ",Depositremain=" & mLastdeposit & ",Status='" & mStatus2 & "'"
                        mSQL = mSQL & "Where Contractno=" & SqlText(TxtContractno.Text) & " And Item=" & mItem(j) & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    Next j


                End If

                '=============================================== PAY ==========================================================

                myCmd.Parameters.Clear()
                ' Payment rows are replaced the same way as details: all Billpay rows for RefNo
                ' are deleted, then each grid row with a nonzero Paybymoney is inserted.
                mSQL = "Delete From Billpay " & _
                       "Where RefNo=" & SqlText(TxtRefNo.Text) & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With

                With GridViewPay
                    .MoveFirst()
                    For i = 0 To GridViewPay.RowCount - 1
                        If (GridViewPay.GetFocusedRowCellValue("Paybymoney") <> 0) Then
                            myCmd.Parameters.Clear()
                            mSQL = "INSERT INTO Billpay ( RefNo, Payby,Paypart, Accnumber, Accdays, Paybymoney )"
                            mSQL = mSQL & " Values (" & SqlText(TxtRefNo.Text) & ","
                            ' Payby keeps only its first character. Paybymoney is concatenated as
                            ' a number, while the other four values become parameters.
                            mSQL = mSQL & "" & SqlText(Mid(GridViewPay.GetFocusedRowCellValue("Payby"), 1, 1)) & ","
                            mSQL = mSQL & "" & SqlText(GridViewPay.GetFocusedRowCellValue("Paypart")) & ","
                            mSQL = mSQL & "" & SqlText(GridViewPay.GetFocusedRowCellValue("Accnumber")) & ","
                            mSQL = mSQL & "" & SqlText(GridViewPay.GetFocusedRowCellValue("Accdays")) & ","
                            mSQL = mSQL & "" & GridViewPay.GetFocusedRowCellValue("Paybymoney") & ")"

                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mSQL
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With
                        End If
                        GridViewPay.MoveNext()
                    Next
                    .MoveFirst()
                End With

                '=========================== Close บัตร เมื่อผ่อนชำระครบถ้วน
                Dim mChkClose As Integer = 0

                ' After installments are marked, a count of zero for Status 'N' installments sets
                ' the header's Cardstatus to '2'. The count includes the updates made earlier in
                ' this same transaction.
                If (ComboCardtype.SelectedIndex = 0) Then
                    myCmd.Parameters.Clear()
                    mSQL = "Select Count(*) As ChkClose From Arcarddetail " & _
                        "Where Contractno=" & SqlText(TxtContractno.Text) & " And Status='N' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mChkClose = mySqldr.Item("ChkClose")
                    End If
                    mySqldr.Close()
                    If (mChkClose = 0) Then
                        myCmd.Parameters.Clear()
                        mSQL = "Update Arcardhead Set Cardstatus='2' Where Contractno=" & SqlText(TxtContractno.Text) & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                Else
                    ' Applies the same closing rule to Arcreditdetail and Arcredithead.
                    myCmd.Parameters.Clear()
                    mSQL = "Select Count(*) As ChkClose From Arcreditdetail " & _
                        "Where Contractno=" & SqlText(TxtContractno.Text) & " And Status='N' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mChkClose = mySqldr.Item("ChkClose")
                    End If
                    mySqldr.Close()
                    If (mChkClose = 0) Then
                        myCmd.Parameters.Clear()
                        mSQL = "Update Arcredithead Set Cardstatus='2' Where Contractno=" & SqlText(TxtContractno.Text) & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                End If


                myCmd.Parameters.Clear()
                ' Writes the edit log with action "E" through the routine for the current
                ' provider, before the commit. That routine receives the same connection, command
                ' and transaction, which is why Parameters is cleared first.
                Select Case myDatabasetype
                    Case 0
                        Call SaveLogAccess(Me.Text, Me.Name, TxtRefNo.Text, "E", "", myConn, myCmd, myTr)
                    Case 1
                        Call SaveLogSQLServer(Me.Text, Me.Name, TxtRefNo.Text, "E", "", myConn, myCmd, myTr)
                    Case 2
                        Call SaveLogMySQL(Me.Text, Me.Name, TxtRefNo.Text, "E", "", myConn, myCmd, myTr)
                End Select

                ' The commit is reached only after every statement above has succeeded. Close is
                ' called again in Finally, and closing an already closed connection does nothing
                ' in ADO.NET.
                myTr.Commit()
                myConn.Close()

                ' Form fields are cleared after a successful save only when myClearText is "Y".
                If (myClearText = "Y") Then
                    Call ClearText()
                End If

                ' Both flags are reset only after a successful commit; the error path leaves them
                ' unchanged.
                mChkrundoc = "N"
                mChkruntemp = "N"


            Catch ex As Exception
                ' Rollback has its own Try because it throws when the transaction has already
                ' finished or the connection is broken. That second error is dropped, so the first
                ' message is the one the user sees.
                MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Try
                    myTr.Rollback()
                Catch ex2 As Exception

                End Try
            Finally
                ' Runs on success, on error, and on the early exit for a blocked card status. It
                ' does not run when validation fails or the user answers No, since those paths
                ' never enter the Try.
                Text = SetMode(mFormtext, "Add")
                myConn.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Returns a placeholder for value and appends a matching parameter to myCmd. It must be called
    ''' in the same order the placeholders appear in the SQL text, and callers clear
    ''' myCmd.Parameters before each statement.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        ' CreateParameter is called on the shared command and the result is held as Object. The
        ' same code therefore builds an OleDb, SqlClient or MySQL parameter, depending on which
        ' command exists.
        Dim mParam As Object = myCmd.CreateParameter()
        ' Names follow the current count: the first value after a Clear is @p0, the next is @p1.
        mParam.ParameterName = "@p" & myCmd.Parameters.Count
        ' Concatenating with "" turns every value into a string. Nothing becomes "", and numbers
        ' and dates become their text form.
        mParam.Value = "" & value
        myCmd.Parameters.Add(mParam)
        ' OleDb uses positional "?" markers and ignores parameter names, so for database type 0
        ' the order alone binds the values. The other providers bind by the returned name.
        If (myDatabasetype = 0) Then
            Return "?"
        End If
        Return mParam.ParameterName
    End Function

End Class
