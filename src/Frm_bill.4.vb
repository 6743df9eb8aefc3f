' Saves a new bill for a card or credit contract in one database transaction. The method checks
' the form and rejects contracts whose head status or already-paid instalments forbid billing. It
' can draw the next reference and document numbers from the Docno counters, then writes Billhead,
' Billdetail and Billpay rows. Paid instalment ranges are marked in the contract's detail table
' with day counts, deposit money is spread over open deposit rows oldest first, and the head gets
' status 2 once no unpaid detail rows remain. All statements share the myConn, myCmd, myTr and
' mySqldr fields, and SqlValue adds each text value as a parameter on myCmd, so the parameter list
' is cleared before each statement is built.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports DevExpress.Data
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the form, then writes the whole bill inside one transaction; an exception rolls
    ''' the work back, and the Finally block closes the connection on every exit, including the
    ''' early Exit Sub returns after a failed check.
    ''' </summary>
    Private Sub AddData()
        Dim xtemp As String
        Dim xi, i0, c As Integer
        Dim xitem As Integer
        ' A value of "N" in mCanadd stops the save before any connection is created.
        If mCanadd = "N" Then Exit Sub

        ' myDatabasetype picks the provider: 0 OleDb, 1 SQL Server, 2 MySQL. The same value later
        ' picks the parameter marker style in SqlValue and the log routine, so these three
        ' switches must stay in step; any other value leaves myConn and myCmd as they were.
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

        xtemp = "" : i0 = 0 : c = 0


        Try
            ' Closing first lets the shared connection be reopened with the current connection
            ' string even if an earlier call left it open.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            ' Start Transaction

            Dim xrealpay As Decimal
            Dim cnt As Integer
            Dim dblStarItemcut As Decimal
            Dim dblEndItemcut As Decimal
            Dim dblLoanitemcut As Decimal
            Dim artaxid As String

            Dim dt As DateTime
            Dim days As Integer
            Dim xpay As Decimal
            xrealpay = 0
            ' UpdateTotalSummary makes the pay grid recompute its footer, so SummaryValue reflects
            ' rows just edited rather than an older total.
            GridViewPay.UpdateTotalSummary()
            xrealpay = CDec(Paybymoney.SummaryItem.SummaryValue)
            If TxtContractno.Text.Length = 0 Then
                MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If TxtDocno.Text.Length = 0 Then
                MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If TxtRefNo.Text.Length = 0 Then
                MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' The pay rows must add up exactly to the entered real payment; rows of 600 and 400
            ' match a real pay of 1000, while a real pay of 999.50 is rejected.
            If xrealpay <> TxtRealpay.Value Then
                MessageBox.Show(mWarningMsg6, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' The checks run before this question, so the user only confirms a bill that passed
            ' them; BeginTransaction comes after it, so a cancelled save never opens a
            ' transaction.
            If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' From here on every command sets .Transaction = myTr, so the reads, counter updates
            ' and inserts all commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            Dim arstatus As String
            Dim arbranchcode As String

            ' Starting empty means a contract without a head row still inserts empty Artaxid and
            ' Arbranchcode values into Billhead.
            artaxid = "" : arbranchcode = ""
            ' Index 0 of ComboCardtype selects the card tables (Arcardhead, View_arcard,
            ' Arcarddetail); any other index uses the credit tables. The two branches differ only
            ' in table names and have to be changed together.
            If ComboCardtype.SelectedIndex = 0 Then
                ' Clearing before SqlValue matters: SqlValue names parameters from the current
                ' count, so leftovers would shift the names to @p1, @p2 and leave stale values
                ' bound to the command.
                myCmd.Parameters.Clear()
                xtemp = "Select * From Arcardhead Where Contractno=" & SqlValue(TxtContractno.Text) & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = xtemp
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                ' Only the first row is read, so Contractno is treated as picking a single head.
                mySqldr.Read()
                ' If the contract head is not found, the tax id and branch stay empty and the
                ' status check is skipped.
                If mySqldr.HasRows = True Then
                    arstatus = mySqldr.Item("Cardstatus")
                    artaxid = mySqldr.Item("Artaxid")
                    arbranchcode = mySqldr.Item("Arbranchcode")
                    ' Head statuses 2, 3, 5 and 7 block billing; status 2 is what this method
                    ' writes when no unpaid instalment is left, so a fully paid contract can't be
                    ' billed again.
                    If arstatus = "2" Or arstatus = "3" Or arstatus = "5" Or arstatus = "7" Then
                        MessageBox.Show(mWarningMsg4, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        mySqldr.Close()
                        Exit Sub
                    End If
                End If
                mySqldr.Close()

                ' The grid is walked by focus, MoveFirst then MoveNext, with
                ' GetFocusedRowCellValue reading the focused row, so the walk also moves the row
                ' the user sees as focused.
                GridViewDetail.MoveFirst()
                Dim dayStar As Integer
                Dim dayEnd As Integer
                dayStar = 0
                dayEnd = 0
                For xi = 0 To GridViewDetail.RowCount - 1
                    ' Only the first row whose Paytype starts with "01" supplies the instalment
                    ' range Item to Itemend; any later "01" row is not checked here.
                    If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "01" Then
                        dayStar = GridViewDetail.GetFocusedRowCellValue("Item")
                        dayEnd = GridViewDetail.GetFocusedRowCellValue("Itemend")
                        Exit For
                    Else
                        GridViewDetail.MoveNext()
                    End If
                Next

                ' dayStar stays 0 when no "01" row exists, which skips the paid-instalment check.
                If dayStar > 0 Then
                    Dim xstatus As String = "N" : Dim xitem1 As Integer = 0
                    ' Each instalment in the range is looked up with its own query, and the first
                    ' one already marked Status "Y" ends the loop; a range of 3 to 6 with item 4
                    ' paid reports 4.
                    For xi = dayStar To dayEnd
                        myCmd.Parameters.Clear()
                        ' The contract number goes in as a parameter while the item number is
                        ' concatenated, so clearing each pass keeps the single parameter at @p0.
                        xtemp = "Select * From View_arcard Where Contractno=" & SqlValue(TxtContractno.Text) & " And  Item = " & xi & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = xtemp
                            .Connection = myConn
                            .Transaction = myTr
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        ' An instalment number missing from the view is passed over without a
                        ' warning.
                        If mySqldr.HasRows = True Then
                            If mySqldr.Item("Status") = "Y" Then
                                xstatus = "Y"
                                xitem1 = xi
                                mySqldr.Close()
                                Exit For
                            End If
                        End If
                        mySqldr.Close()
                    Next
                    If xstatus = "Y" Then
                        ' The warning is built from two message fields around the first paid item
                        ' number found.
                        MessageBox.Show(mWarningMsg7 & xitem1 & mWarningMsg8, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                End If

            Else


                ' Same head-status and paid-instalment checks as the card branch, run against the
                ' credit contract tables.
                myCmd.Parameters.Clear()
                xtemp = "Select * From Arcredithead Where Contractno=" & SqlValue(TxtContractno.Text) & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = xtemp
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    arstatus = mySqldr.Item("Cardstatus")
                    artaxid = mySqldr.Item("Artaxid")
                    arbranchcode = mySqldr.Item("Arbranchcode")
                    If arstatus = "2" Or arstatus = "3" Or arstatus = "5" Or arstatus = "7" Then
                        MessageBox.Show(mWarningMsg4, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        mySqldr.Close()
                        Exit Sub
                    End If
                End If
                mySqldr.Close()

                GridViewDetail.MoveFirst()
                Dim dayStar As Integer
                Dim dayEnd As Integer
                dayStar = 0
                dayEnd = 0
                For xi = 0 To GridViewDetail.RowCount - 1
                    ' Same focus walk as the card branch; the first "01" row gives the range
                    ' checked against View_arcredit.
                    If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "01" Then
                        dayStar = GridViewDetail.GetFocusedRowCellValue("Item")
                        dayEnd = GridViewDetail.GetFocusedRowCellValue("Itemend")
                        Exit For
                    Else
                        GridViewDetail.MoveNext()
                    End If
                Next

                If dayStar > 0 Then
                    Dim xstatus As String = "N" : Dim xitem1 As Integer = 0
                    For xi = dayStar To dayEnd
                        myCmd.Parameters.Clear()
                        xtemp = "Select * From View_arcredit Where Contractno=" & SqlValue(TxtContractno.Text) & " And  Item = " & xi & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = xtemp
                            .Connection = myConn
                            .Transaction = myTr
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If mySqldr.Item("Status") = "Y" Then
                                xstatus = "Y"
                                xitem1 = xi
                                mySqldr.Close()
                                Exit For
                            End If
                        End If
                        mySqldr.Close()
                    Next
                    If xstatus = "Y" Then
                        MessageBox.Show(mWarningMsg7 & xitem1 & mWarningMsg8, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                End If
            End If

            ' Numbers are drawn only when automatic numbering is on in myRunDoc and mChkrundoc
            ' still flags this bill as needing them.
            If myRunDoc = "Y" And mChkrundoc = "Y" Then
                myCmd.Parameters.Clear()
                ' Writes the counter to itself first so the Docno row stays locked until commit;
                ' another save then waits here and reads the counters only after this one ends.
                xtemp = "Update Docno Set Refnodocrun=Refnodocrun"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = xtemp
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
                ' The counters are read after the self-update, so the values come from the row
                ' this transaction now holds.
                xtemp = "Select * From Docno"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = xtemp
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' The new reference is the Refnodocref prefix followed by RunDigit of the next
                    ' counter value, and that same value is written back; a stored run of 41 gives
                    ' a text built from RunDigit(42) and stores 42.
                    TxtRefNo.Text = mySqldr.Item("Refnodocref") & RunDigit(mySqldr.Item("Refnodocrun") + 1)
                    cnt = mySqldr.Item("Refnodocrun") : cnt = cnt + 1

                    ' The reader is closed before the UPDATE, because the command can't be reused
                    ' for another statement while a reader is open on the connection.
                    mySqldr.Close()
                    ' The new counter value is concatenated into the SQL text; no parameter is
                    ' added.
                    xtemp = "Update Docno Set  Refnodocrun=" & cnt & ""
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = xtemp
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                ' Closing again covers the path where Docno had no row and the reader was still
                ' open.
                mySqldr.Close()
                ' mChkruntemp also asks for the document number; a ComboArtype text starting with
                ' "N" takes the Billtemp counter, and anything else takes the Billrecv counter.
                If mChkruntemp = "Y" Then
                    myCmd.Parameters.Clear()
                    xtemp = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = xtemp
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If Mid(ComboArtype.Text, 1, 1) = "N" Then
                            ' Built like the reference: prefix plus RunDigit of the next run
                            ' value, with the incremented run written back under the same
                            ' transaction.
                            TxtDocno.Text = mySqldr.Item("Billtempdocref") & RunDigit(mySqldr.Item("Billtempdocrun") + 1)
                            cnt = mySqldr.Item("Billtempdocrun") : cnt = cnt + 1
                            mySqldr.Close()
                            xtemp = "Update Docno Set  Billtempdocrun=" & cnt & " "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = xtemp
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With
                        Else
                            TxtDocno.Text = mySqldr.Item("Billrecvdocref") & RunDigit(mySqldr.Item("Billrecvdocrun") + 1)
                            cnt = mySqldr.Item("Billrecvdocrun") : cnt = cnt + 1
                            mySqldr.Close()
                            xtemp = "Update Docno Set  Billrecvdocrun=" & cnt & " "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = xtemp
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With
                        End If
                    End If
                    mySqldr.Close()
                End If
            End If

            Dim chkhead As Boolean
            ' Add BillHead
            myCmd.Parameters.Clear()
            ' The duplicate check runs after numbering, so a generated document number that
            ' already exists in Billhead also stops the save.
            chkhead = False : xtemp = "Select * From Billhead Where Docno = " & SqlValue(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = xtemp
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                chkhead = True
            End If
            mySqldr.Close()
            If chkhead = True Then
                MessageBox.Show(mWarningMsg9, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Text fields go through SqlValue in left-to-right order, which OleDb needs because
            ' its "?" markers bind by position; the numeric box values are concatenated as
            ' literals.
            myCmd.Parameters.Clear()
            xtemp = "INSERT INTO Billhead ( RefNo, Days ,Cardtype,Contractno, IDCard, Artitle , Arname, Araddr1, Araddr2, Artel,Artaxid,Arbranchcode, "
            xtemp = xtemp & " Taxtype, Taxrate, Artype, Docno, Totalpay, Totalreduce, Reduceclose, Totalamount, Totaltrade, "
            xtemp = xtemp & " Totaltax, Totalall, Depositmoney, Realpay, Usercode, Username, Comments,Billstatus) "
            xtemp = xtemp & "  VALUES ( "
            ' RefNo is the key that ties Billdetail, Billpay, Depositref and the contract detail
            ' updates to this bill.
            xtemp = xtemp & SqlValue(TxtRefNo.Text) & ","
            xtemp = xtemp & SqlValue(CheckDate(TxtDays.DateTime)) & ","
            xtemp = xtemp & SqlValue(Mid(ComboCardtype.Text, 1, 1)) & ","
            xtemp = xtemp & SqlValue(TxtContractno.Text) & ","
            xtemp = xtemp & SqlValue(TxtIDCard.Text) & ","
            xtemp = xtemp & SqlValue(TxtArtitle.Text) & ","
            xtemp = xtemp & SqlValue(TxtArname.Text) & ","
            xtemp = xtemp & SqlValue(TxtAraddr1.Text) & ","
            xtemp = xtemp & SqlValue(TxtAraddr2.Text) & ","
            xtemp = xtemp & SqlValue(TxtArtel.Text) & ","
            xtemp = xtemp & SqlValue(artaxid) & ","
            xtemp = xtemp & SqlValue(arbranchcode) & ","
            xtemp = xtemp & SqlValue(Mid(ComboTaxtype.Text, 1, 1)) & ","
            xtemp = xtemp & "" & TxtTaxrate.Value & ","
            xtemp = xtemp & SqlValue(Mid(ComboArtype.Text, 1, 1)) & ","
            xtemp = xtemp & SqlValue(TxtDocno.Text) & ","
            xtemp = xtemp & "" & TxtTotalpay.Value & ","
            xtemp = xtemp & "" & TxtTotalreduce.Value & ","
            xtemp = xtemp & "" & TxtReduceclose.Value & ","
            xtemp = xtemp & "" & TxtTotalamount.Value & ","
            xtemp = xtemp & "" & TxtTotaltrade.Value & ","
            xtemp = xtemp & "" & TxtTotaltax.Value & ","
            xtemp = xtemp & "" & TxtTotalall.Value & ","
            xtemp = xtemp & "" & TxtDepositmoney.Value & ","
            xtemp = xtemp & "" & TxtRealpay.Value & ","
            xtemp = xtemp & SqlValue(TxtUsercode.Text) & ","
            xtemp = xtemp & SqlValue(TxtUsername.Text) & ","
            xtemp = xtemp & SqlValue(TxtComments.Text) & ","
            ' A new bill always starts with Billstatus '1'.
            xtemp = xtemp & "'1')"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = xtemp
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' Add BillDetail
            GridViewDetail.MoveFirst()
            ' Each grid row with a nonzero Paymoney becomes one Billdetail row under this RefNo;
            ' zero rows write nothing, but the focus still moves on at the end of the loop.
            For xi = 0 To GridViewDetail.RowCount - 1
                If GridViewDetail.GetFocusedRowCellValue("Paymoney") <> 0 Then
                    myCmd.Parameters.Clear()
                    xtemp = "INSERT INTO Billdetail ( RefNo, Paytype, Item, Itemend,Itemquan,Part,Paymoney,Loan_paymoney, "
                    xtemp = xtemp & " Interres_paymoney,Vat_paymoney ) Values (" & SqlValue(TxtRefNo.Text) & ","
                    ' Only the first two characters of Paytype are stored, the same code the "01"
                    ' and "10" tests use.
                    xtemp = xtemp & SqlValue(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2)) & ","
                    xtemp = xtemp & "" & "" & GridViewDetail.GetFocusedRowCellValue("Item") & ","
                    xtemp = xtemp & "" & "" & GridViewDetail.GetFocusedRowCellValue("Itemend") & ","
                    xtemp = xtemp & "" & "" & GridViewDetail.GetFocusedRowCellValue("Itemquan") & ","
                    xtemp = xtemp & "" & SqlValue(GridViewDetail.GetFocusedRowCellValue("Part")) & ","
                    xtemp = xtemp & "" & "" & GridViewDetail.GetFocusedRowCellValue("Paymoney") & ","
                    xtemp = xtemp & "" & "" & GridViewDetail.GetFocusedRowCellValue("Loan_paymoney") & ","
                    xtemp = xtemp & "" & "" & GridViewDetail.GetFocusedRowCellValue("Interres_paymoney") & ","
                    xtemp = xtemp & "" & "" & GridViewDetail.GetFocusedRowCellValue("Vat_paymoney") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = xtemp
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                    ' For an instalment payment ("01") the whole Item to Itemend range in the
                    ' detail table is marked paid, with this RefNo and the bill date as Daypay;
                    ' the view check and the close-out count later depend on these Status values.
                    If ComboCardtype.SelectedIndex = 0 Then    ' Update Arcarddetail
                        If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "01" Then
                            myCmd.Parameters.Clear()
                            xtemp = "Update Arcarddetail Set Status='Y',RefNo=" & SqlValue(TxtRefNo.Text) & ",Daypay=" & SqlValue(CheckDate(TxtDays.DateTime)) & ""
                            xtemp = xtemp & " Where Contractno=" & SqlValue(TxtContractno.Text) & " And "
                            xtemp = xtemp & "Item Between  " & GridViewDetail.GetFocusedRowCellValue("Item") & " And " & GridViewDetail.GetFocusedRowCellValue("Itemend") & " "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = xtemp
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With

                            myCmd.Parameters.Clear()
                            ' The rows just marked are read back to get the Dateline and Item
                            ' needed for the day count.
                            xtemp = "Select * From Arcarddetail Where Contractno=" & SqlValue(TxtContractno.Text) & " And "
                            xtemp = xtemp & "Item Between  " & GridViewDetail.GetFocusedRowCellValue("Item") & " And " & GridViewDetail.GetFocusedRowCellValue("Itemend") & " "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = xtemp
                                .Connection = myConn
                                .Transaction = myTr
                                mySqldr = .ExecuteReader
                            End With
                            Dim xday As Decimal
                            ' The arrays hold at most 101 rows, indices 0 to 100; a longer range
                            ' raises an exception that the Catch turns into a rollback.
                            Dim xdateline(100) As Date
                            Dim xitemitem(100) As Integer
                            xday = 0
                            i0 = 0
                            c = 0
                            While (mySqldr.Read())
                                xdateline(c) = mySqldr.Item("Dateline")
                                xitemitem(c) = mySqldr.Item("Item")
                                c = c + 1
                            End While
                            mySqldr.Close()
                            ' Totalday is the number of days from Dateline to the bill date, less
                            ' myDayadj. A Dateline 15 days before the bill date with myDayadj of 3
                            ' stores 12, and a bill dated before its Dateline gives a negative
                            ' count.
                            For i0 = 0 To c
                                dt = xdateline(i0)
                                xday = DateDiff("d", dt, TxtDays.DateTime) - myDayadj
                                myCmd.Parameters.Clear()
                                xtemp = "Update Arcarddetail Set Totalday=" & xday & ""
                                xtemp = xtemp & " Where Contractno=" & SqlValue(TxtContractno.Text) & " And Item=" & xitemitem(i0)
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = xtemp
                                    .Connection = myConn
                                    .Transaction = myTr
                                    .ExecuteNonQuery()
                                End With
                            Next
                        End If
                    Else
                        ' Credit contracts get the same marking and day count against
                        ' Arcreditdetail.
                        If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "01" Then
                            myCmd.Parameters.Clear()
                            xtemp = "Update Arcreditdetail Set Status='Y',RefNo=" & SqlValue(TxtRefNo.Text) & ",Daypay=" & SqlValue(CheckDate(TxtDays.DateTime)) & ""
                            xtemp = xtemp & " Where Contractno=" & SqlValue(TxtContractno.Text) & " And "
                            xtemp = xtemp & "Item Between  " & GridViewDetail.GetFocusedRowCellValue("Item") & " And " & GridViewDetail.GetFocusedRowCellValue("Itemend") & " "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = xtemp
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With

                            myCmd.Parameters.Clear()
                            xtemp = "Select * From Arcreditdetail Where Contractno=" & SqlValue(TxtContractno.Text) & " And "
                            xtemp = xtemp & "Item Between  " & GridViewDetail.GetFocusedRowCellValue("Item") & " And " & GridViewDetail.GetFocusedRowCellValue("Itemend") & " "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = xtemp
                                .Connection = myConn
                                .Transaction = myTr
                                mySqldr = .ExecuteReader
                            End With
                            Dim xday As Decimal
                            Dim xdateline(100) As Date
                            Dim xitemitem(100) As Integer
                            xday = 0
                            i0 = 0
                            c = 0
                            While (mySqldr.Read())
                                xdateline(c) = mySqldr.Item("Dateline")
                                xitemitem(c) = mySqldr.Item("Item")
                                c = c + 1
                            End While
                            mySqldr.Close()
                            For i0 = 0 To c
                                dt = xdateline(i0)
                                ' Same day count as the card branch: DateDiff in days from
                                ' Dateline to the bill date, minus myDayadj.
                                xday = DateDiff("d", dt, TxtDays.DateTime) - myDayadj
                                myCmd.Parameters.Clear()
                                xtemp = "Update Arcreditdetail Set Totalday=" & xday & ""
                                xtemp = xtemp & " Where Contractno=" & SqlValue(TxtContractno.Text) & " And Item=" & xitemitem(i0)
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = xtemp
                                    .Connection = myConn
                                    .Transaction = myTr
                                    .ExecuteNonQuery()
                                End With
                            Next
                        End If
                    End If


                    ' Update  Servicedetail
                    If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "10" Then
                        ' A service payment ("10") marks as paid, with this RefNo, the
                        ' Servicedetail rows whose Docno belongs to any Servicehead of this
                        ' contract; the row's amount plays no part in which rows are marked.
                        myCmd.Parameters.Clear()
                        xtemp = "Update Servicedetail Set Status='Y',RefNo=" & SqlValue(TxtRefNo.Text) & ""
                        xtemp = xtemp & " Where Docno in (Select Docno From Servicehead Where Contractno=" & SqlValue(TxtContractno.Text) & ")"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = xtemp
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If


                End If
                ' MoveNext sits outside the Paymoney test, so skipped rows still advance the
                ' focus; if it were inside, the loop would keep reading the same zero row.
                GridViewDetail.MoveNext()
            Next

            ' Focus goes back to the first row after the walk.
            GridViewDetail.MoveFirst()

            Dim xdepositmoney As Decimal
            '*******************************************************************************
            '       Update Deposit
            '*******************************************************************************
            If TxtDepositmoney.Value > 0 Then
                myCmd.Parameters.Clear()
                ' Ordering by Days, then Item, makes the oldest open deposit rows take the money
                ' first.
                xtemp = "Select * From Depositdetail  Where Contractno=" & SqlValue(TxtContractno.Text) & " And Status='N' Order By Days,Item"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = xtemp
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                ' xdepositmoney counts down as rows absorb the deposit being applied.
                xdepositmoney = TxtDepositmoney.Value
                Dim j As Integer
                ' The buffers hold at most 101 open deposit rows; more rows raise an exception and
                ' roll the bill back.
                Dim arritem(100) As Integer
                Dim arrcontractno(100) As String
                Dim arrdepositremain(100) As Decimal
                Dim arrcutdeposit(100) As Decimal
                Dim arrpaid(100) As String
                i0 = 0 : c = 0
                While (mySqldr.Read())
                    arritem(c) = mySqldr.Item("Item")
                    arrcontractno(c) = mySqldr.Item("Contractno")
                    arrdepositremain(c) = mySqldr.Item("Depositremain")
                    arrcutdeposit(c) = 0
                    arrpaid(c) = "N"
                    c = c + 1
                End While
                mySqldr.Close()
                ' Greedy split: each open row takes the smaller of its remaining deposit and what
                ' is left, until nothing is left. For example, 1500 over remains of 1000 and 800
                ' gives cuts of 1000 and 500, and a third row would take nothing and stay
                ' unflagged.
                For i0 = 0 To c - 1
                    If xdepositmoney > 0 Then
                        If arrdepositremain(i0) >= xdepositmoney Then
                            arrcutdeposit(i0) = xdepositmoney
                        Else
                            arrcutdeposit(i0) = arrdepositremain(i0)
                        End If
                        arrpaid(i0) = "Y"
                        xdepositmoney = xdepositmoney - arrcutdeposit(i0)
                    End If
                Next

                For i0 = 0 To c
                    ' Only rows flagged "Y" get a Depositref row linking their cut to this RefNo;
                    ' slots never filled still hold Nothing in arrpaid and are passed over.
                    If arrpaid(i0) = "Y" Then    ' Insert DepositRef
                        myCmd.Parameters.Clear()
                        xtemp = "Insert into Depositref(Contractno,Item,Refno,Itemcut) "
                        xtemp = xtemp & "Values(" & SqlValue(arrcontractno(i0)) & ","
                        xtemp = xtemp & "" & arritem(i0) & ","
                        xtemp = xtemp & SqlValue(TxtRefNo.Text) & ","
                        xtemp = xtemp & "" & arrcutdeposit(i0) & ")"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = xtemp
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With

                    End If

                Next


                ' Recomputes the stored totals for the collected deposit items, using the
                ' Depositref cuts just written for this RefNo.
                For i0 = 0 To c
                    Dim cutdeposit As Decimal = 0
                    Dim deposit As Decimal = 0
                    Dim mItemcuts As Decimal = 0
                    Dim remaindeposit As Decimal = 0
                    Dim statusdeposit As String

                    myCmd.Parameters.Clear()
                    ' Summing Depositref for this RefNo and item picks up the cut inserted above,
                    ' or nothing for an item that took no money.
                    xtemp = "Select Sum(Itemcut) As mItemcuts From Depositref Where RefNo=" & SqlValue(TxtRefNo.Text) & " And Item=" & arritem(i0) & ""
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = xtemp
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' SUM returns NULL when no Depositref row matched, and the DBNull test
                        ' then leaves mItemcuts at 0.
                        If Not IsDBNull(mySqldr.Item("mItemcuts")) Then
                            mItemcuts = mySqldr.Item("mItemcuts")
                        End If
                    End If
                    mySqldr.Close()

                    myCmd.Parameters.Clear()
                    ' Cutdeposit and Deposit are read fresh inside the transaction, so the new
                    ' totals build on the stored values.
                    xtemp = "Select Cutdeposit,Deposit From Depositdetail Where Contractno=" & SqlValue(TxtContractno.Text) & " And Item=" & arritem(i0) & ""
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = xtemp
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If Not IsDBNull(mySqldr.Item("Cutdeposit")) Then
                            cutdeposit = mySqldr.Item("Cutdeposit")
                        End If
                        If Not IsDBNull(mySqldr.Item("Deposit")) Then
                            deposit = mySqldr.Item("Deposit")
                        End If
                    End If
                    mySqldr.Close()
                    ' The new cut is the stored cut plus this bill's share. With Deposit 1000,
                    ' Cutdeposit 200 and a share of 800, Cutdeposit becomes 1000, the remainder 0
                    ' and the status "Y", which drops the row from the Status='N' query of later
                    ' bills.
                    cutdeposit = cutdeposit + mItemcuts : remaindeposit = deposit - cutdeposit
                    If remaindeposit <= 0 Then
                        statusdeposit = "Y"
                    Else
                        statusdeposit = "N"
                    End If

                    myCmd.Parameters.Clear()
                    ' Items that took nothing are still rewritten, with Depositremain recomputed
                    ' as Deposit minus their unchanged Cutdeposit and the status set from that.
                    xtemp = "Update Depositdetail Set Cutdeposit=" & cutdeposit & ",Depositremain=" & remaindeposit & ",Status=" & SqlValue(statusdeposit) & " "
                    xtemp = xtemp + "Where Contractno=" & SqlValue(TxtContractno.Text) & " And Item=" & arritem(i0) & ""
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = xtemp
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With


                Next
            End If

            '*******************************************************************************
            '       Save BillPay
            '*******************************************************************************
            GridViewPay.MoveFirst()
            ' Each pay row with a nonzero Paybymoney becomes a Billpay row under this RefNo; only
            ' the first character of Payby is stored, and Accdays goes through SqlValue as text
            ' like the other fields.
            For xi = 0 To GridViewPay.RowCount - 1
                If GridViewPay.GetFocusedRowCellValue("Paybymoney") <> 0 Then
                    myCmd.Parameters.Clear()
                    xtemp = "INSERT INTO Billpay ( RefNo, Payby,Paypart, Accnumber, Accdays, Paybymoney )"
                    xtemp = xtemp & " Values (" & SqlValue(TxtRefNo.Text) & ","
                    xtemp = xtemp & SqlValue(Mid(GridViewPay.GetFocusedRowCellValue("Payby"), 1, 1)) & ","
                    xtemp = xtemp & SqlValue(GridViewPay.GetFocusedRowCellValue("Paypart")) & ","
                    xtemp = xtemp & SqlValue(GridViewPay.GetFocusedRowCellValue("Accnumber")) & ","
                    xtemp = xtemp & SqlValue(GridViewPay.GetFocusedRowCellValue("Accdays")) & ","
                    xtemp = xtemp & "" & GridViewPay.GetFocusedRowCellValue("Paybymoney") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = xtemp
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPay.MoveNext()
            Next

            GridViewPay.MoveFirst()
            Dim xclose As Integer = 0

            '*******************************************************************************
            '       Update Contract is close  If ComboCardtype
            '*******************************************************************************
            If ComboCardtype.SelectedIndex = 0 Then
                myCmd.Parameters.Clear()
                ' The count runs inside the transaction, so it already sees the Status='Y' updates
                ' made above.
                xtemp = "Select Count(*) As ChkClose From Arcarddetail Where Contractno=" & SqlValue(TxtContractno.Text) & " And Status='N' "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = xtemp
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    xclose = mySqldr.Item("ChkClose")
                End If
                mySqldr.Close()
                ' xclose stays 0 if the count query returns no row, which also closes the head.
                If xclose = 0 Then
                    myCmd.Parameters.Clear()
                    xtemp = "Update Arcardhead Set Cardstatus='2' Where Contractno=" & SqlValue(TxtContractno.Text) ' Bill OK
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = xtemp
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
            Else
                myCmd.Parameters.Clear()
                ' The credit branch does the same count and close-out against Arcreditdetail and
                ' Arcredithead.
                xtemp = "Select Count(*) As ChkClose From Arcreditdetail Where Contractno=" & SqlValue(TxtContractno.Text) & " And Status='N' "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = xtemp
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    xclose = mySqldr.Item("ChkClose")
                End If
                mySqldr.Close()
                If xclose = 0 Then
                    myCmd.Parameters.Clear()
                    xtemp = "Update Arcredithead Set Cardstatus='2' Where Contractno=" & SqlValue(TxtContractno.Text) ' Bill OK
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = xtemp
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
            End If

            ' Save Log
            myCmd.Parameters.Clear()
            ' The log goes through the same connection, command and transaction, so it is kept or
            ' discarded together with the bill; it is passed "A" and the new RefNo.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtRefNo.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtRefNo.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtRefNo.Text, "A", "", myConn, myCmd, myTr)
            End Select

            ' Commit
            myTr.Commit()
            ' Closed here after the commit; the Finally block closes it again, which is harmless
            ' on a closed connection.
            myConn.Close()
            ' myClearText decides whether the form is emptied after a successful save.
            If myClearText = "Y" Then ClearText()

            ' Resetting the flags after a successful save means the next save from this form draws
            ' no new numbers unless something sets them to "Y" again. A failed save keeps them, so
            ' a retry draws again from counters the rollback restored.
            mChkrundoc = "N" : mChkruntemp = "N"

        Catch ex As Exception
            ' Any failure ends here, including a failed open or a SQL error in any statement.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Errors from Rollback are ignored, for instance when the failure came before
            ' BeginTransaction and there is no open transaction to undo.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every exit, including the early Exit Sub returns after a failed check.
            myConn.Close()
        End Try

    End Sub

    Private Function SqlValue(ByVal value As Object) As String
        Dim prm As IDbDataParameter = myCmd.CreateParameter()
        prm.ParameterName = "@p" & myCmd.Parameters.Count
        ' Concatenating with an empty string turns the value into text, so dates and numbers
        ' passed here reach the database as strings, and Nothing becomes an empty string.
        prm.Value = "" & value
        myCmd.Parameters.Add(prm)
        ' OleDb uses positional "?" markers; the name is still set, but binding then depends only
        ' on the order of the Add calls.
        If myDatabasetype = 0 Then Return "?"
        Return prm.ParameterName
    End Function


End Class
