' Saves a new contract card in one database transaction. It checks that the contract number is
' unused and may take the next number from a running counter. It copies the customer's tax ID and
' branch code from customer history, inserts the header row, and ties any referenced stock item to
' the contract. It then inserts one detail row per filled instalment grid row and one row per
' filled guarantor grid row, writes an audit entry and commits. Connection, command, transaction
' and reader are shared form fields reused by every step, and each step clears the parameter list
' before building its statement.
Imports MySql.Data.MySqlClient
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports DevExpress.XtraEditors.Repository
Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

    Private Function AddParam(ByVal value As Object) As String
        Dim name As String = "@p" & myCmd.Parameters.Count
        myCmd.Parameters.AddWithValue(name, "" & value)
        Return name
    End Function

    Private Sub AddData()
        ' Leaves without a message when adding is not permitted.
        If mCanadd = "N" Then Return
        ' Trim makes a number of only spaces count as blank, so nothing is saved without some
        ' contract number.
        If Trim(TxtContractno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Picks provider classes by database type (0 OleDb, 1 SQL Server, 2 MySQL); any other
        ' value keeps whatever objects the fields already hold.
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
        Dim strsql As String = ""

        Try
            With myConn
                ' A connection string can only be set while closed, so an open connection is
                ' closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every later command sets Transaction to this object so all inserts, updates and the
            ' log entry commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myCmd.Parameters.Clear()
            ' First duplicate check, run on the number as typed.
            strsql = "Select * From  Arcardhead Where Contractno=" & AddParam(TxtContractno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strsql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' HasRows tells whether the result has any row, independent of whether Read succeeded.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                ' Leaves before any write; the Finally block closes the connection again.
                myConn.Close()
                Exit Sub
            Else
                mySqldr.Close()
                'Insert Update doc find
                If myRunDoc = "Y" Then
                    If mChkrundoc = "Y" Then
                        myCmd.Parameters.Clear()
                        strsql = "Select * From Docno"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strsql
                            .Connection = myConn
                            .Transaction = myTr
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            ' Overwrites the typed number with the stored prefix plus RunDigit of
                            ' the counter plus one; with a counter of 41 the new number is the
                            ' prefix followed by RunDigit(42).
                            TxtContractno.Text = mySqldr("Arcarddocref") & RunDigit(mySqldr("Arcarddocrun") + 1)
                            Dim RunNo As Integer
                            RunNo = mySqldr("Arcarddocrun")
                            RunNo = RunNo + 1
                            mySqldr.Close()
                            myCmd.Parameters.Clear()
                            ' The incremented counter is written inside the same transaction, so a
                            ' rollback also restores it; the statement has no Where, so every
                            ' Docno row receives the value.
                            strsql = "Update Docno Set  Arcarddocrun=" & RunNo & ""
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strsql
                                .Connection = myConn
                                .Transaction = myTr
                                mySqldr = .ExecuteReader
                            End With
                        End If
                        ' If Docno has no row, the counter is untouched and the typed number stays
                        ' in the text box.
                        mySqldr.Close()
                        myCmd.Parameters.Clear()
                        ' Second duplicate check, now on the generated number; a hit rolls back,
                        ' undoing the counter increment.
                        strsql = "Select * From  Arcardhead Where Contractno=" & AddParam(TxtContractno.Text)
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strsql
                            .Connection = myConn
                            .Transaction = myTr
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            mySqldr.Close()
                            myTr.Rollback()
                            myConn.Close()
                            Exit Sub
                        End If
                        mySqldr.Close()
                    End If
                End If
                'Insert Update doc find
                'Find tax area
                Dim myTaxID As String = ""
                Dim myBranchCode As String = ""
                myCmd.Parameters.Clear()
                ' Looks up the customer by ID card; when no row matches, tax ID and branch code
                ' stay empty strings.
                strsql = "Select * From Arhistory Where IDCard=" & AddParam(TxtIDCard.Text) & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strsql
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' A NULL in either column is saved as an empty string.
                    myTaxID = mySqldr("Artaxid").ToString()
                    myBranchCode = mySqldr("Arbranchcode").ToString()
                End If
                ' The reader is closed before the shared command runs again on this connection.
                mySqldr.Close()
                'Find tax area
                myCmd.Parameters.Clear()
                ' The column list and the VALUES list below must stay in the same order and count;
                ' adding a column means adding a value at the matching position.
                strsql = "INSERT INTO Arcardhead ( Contractno , Days , IDCard, Artitle , Arname,Artaxid,Arbranchcode, Artype, Cardstatus, Stgroup, Refproduct, "
                strsql += " Quan, Amount, Price, Down, Loan, Interestrate, Interesttype, Paymenttype,Payment, Interestcalc, Interesting, Total,Taxtype, "
                strsql += " Taxrate, Vat, Totalall, Loan_pay, Interres_pay, Vat_pay, Pay,Payround, Payday,Paytype,Paytypedes,Personcode , "
                strsql += "  Personname,Zonecode,Zonedes,Salecode,Saledes,Comments,Finetype,Firstpayday,Taxcalctype) VALUES ( "
                strsql += AddParam(TxtContractno.Text) & ","
                ' Dates go in as quoted text from CheckDate rather than as parameters, so their
                ' stored form depends on that function.
                strsql += "'" & CheckDate(TxtDays.DateTime) & "',"
                strsql += AddParam(TxtIDCard.Text) & ","
                strsql += AddParam(TxtArtitle.Text) & ","
                strsql += AddParam(TxtArname.Text) & ","
                strsql += AddParam(myTaxID) & ","
                strsql += AddParam(myBranchCode) & ","
                ' Only the first character of the combo text is stored; a combo text starting with
                ' "2" stores "2".
                strsql += AddParam(Mid(ComboArtype.Text, 1, 1)) & ","
                strsql += AddParam(Mid(ComboCardstatus.Text, 1, 1)) & ","
                strsql += AddParam(Mid(ComboStgroup.Text, 1, 1)) & ","
                strsql += AddParam(TxtRefproduct.Text) & ","
                ' Numeric editor values are concatenated directly as literals, so their text comes
                ' from the value's string conversion.
                strsql += "" & TxtQuan.Value & ","
                strsql += "" & TxtAmount.Value & ","
                strsql += "" & TxtPrice.Value & ","
                strsql += "" & TxtDown.Value & ","
                strsql += "" & TxtLoan.Value & ","
                strsql += "" & TxtInterestrate.Value & ","
                strsql += AddParam(Mid(ComboInteresttype.Text, 1, 1)) & ","
                strsql += AddParam(Mid(ComboPaymenttype.Text, 1, 1)) & ","
                strsql += "" & TxtPayment.Value & ","
                strsql += "" & TxtInterestcalc.Value & ","
                strsql += "" & TxtInteresting.Value & ","
                strsql += "" & TxtTotal.Value & ","
                strsql += AddParam(Mid(ComboTaxtype.Text, 1, 1)) & ","
                strsql += "" & TxtTaxrate.Value & ","
                strsql += "" & TxtVat.Value & ","
                strsql += "" & TxtTotalall.Value & ","
                strsql += "" & TxtLoan_pay.Value & ","
                strsql += "" & TxtInterres_pay.Value & ","
                strsql += "" & TxtVat_pay.Value & ","
                strsql += "" & TxtPay.Value & ","
                strsql += "" & TxtPayround.Value & ","
                strsql += "" & TxtPayday.Value & ","
                strsql += AddParam(Mid(ComboPaytype.Text, 1, 1)) & ","
                strsql += AddParam(TxtPaytypedes.Text) & ","
                strsql += AddParam(TxtPersoncode.Text) & ","
                strsql += AddParam(TxtPersonname.Text) & ","
                strsql += AddParam(TxtZonecode.Text) & ","
                strsql += AddParam(TxtZonedes.Text) & ","
                strsql += AddParam(TxtSalecode.Text) & ","
                strsql += AddParam(TxtSaledes.Text) & ","
                strsql += AddParam(TxtComments.Text) & ","
                strsql += AddParam(Mid(ComboFinetype.Text, 1, 1)) & ","
                strsql += "'" & CheckDate(TxtFirstpayday.DateTime) & "',"
                strsql += AddParam(Mid(ComboTaxcalctype.Text, 1, 1)) & ")"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strsql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
                ' Stock marking runs only when a reference product is given. The stock group's
                ' first character chooses the table and key column: 1 Electronic, 2 Car, 3
                ' Property, 4 Other. Any other value leaves the statement empty, so nothing is
                ' updated.
                If Trim(TxtRefproduct.Text).Length > 0 Then
                    myCmd.Parameters.Clear()
                    strsql = ""
                    If Mid(ComboStgroup.Text, 1, 1) = "1" Then
                        strsql = "Update Electronic Set Arcardtype = '1',Electronic_stock = 'Y',Refproduct=" & AddParam(TxtContractno.Text) & " "
                        strsql += "Where Electronic_SN = " & AddParam(TxtRefproduct.Text)
                    End If
                    If Mid(ComboStgroup.Text, 1, 1) = "2" Then
                        strsql = "Update Car Set Arcardtype = '1',Car_stock = 'Y',Refproduct=" & AddParam(TxtContractno.Text) & " "
                        strsql += "Where Car_machineno = " & AddParam(TxtRefproduct.Text)
                    End If
                    If Mid(ComboStgroup.Text, 1, 1) = "3" Then
                        strsql = "Update Property Set Arcardtype = '1',Property_stock = 'Y',Refproduct=" & AddParam(TxtContractno.Text) & " "
                        strsql += "Where PropertyID = " & AddParam(TxtRefproduct.Text)
                    End If
                    If Mid(ComboStgroup.Text, 1, 1) = "4" Then
                        strsql = "Update Other Set Arcardtype = '1',Other_stock = 'Y',Refproduct=" & AddParam(TxtContractno.Text) & " "
                        strsql += "Where OtherID = " & AddParam(TxtRefproduct.Text)
                    End If
                    If strsql.Length > 0 Then
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strsql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                End If
                ' Rows are read through grid focus: MoveFirst starts at the top and MoveNext at
                ' the loop end advances, so GetFocusedRowCellValue always reads the current row.
                GridViewCard.MoveFirst()
                For a = 0 To GridViewCard.RowCount - 1
                    ' Rows whose Item is empty are skipped without being saved.
                    If GridViewCard.GetFocusedRowCellValue("Item").ToString.Length <> 0 Then
                        myCmd.Parameters.Clear()
                        ' When Daypay is null, the insert leaves the Daypay column out entirely,
                        ' so the row gets the column's default; otherwise the date is included.
                        If IsDBNull(GridViewCard.GetFocusedRowCellValue("Daypay")) = True Then
                            strsql = "INSERT INTO Arcarddetail ( Contractno, Item, Dateline, Totalday,Paymoney,RefNo,Refdoctax,Loan_remain, "
                            strsql += " Interres_remain,Tax_remain, All_remain,Status ) Values (" & AddParam(TxtContractno.Text) & ","
                            ' Item, day counts and money amounts are concatenated as literals, so
                            ' an empty cell leaves a gap between commas.
                            strsql += "" & "" & GridViewCard.GetFocusedRowCellValue("Item") & ","
                            strsql += "'" & CheckDate(GridViewCard.GetFocusedRowCellValue("Dateline")) & "',"
                            strsql += "" & "" & GridViewCard.GetFocusedRowCellValue("Totalday") & ","
                            strsql += "" & "" & GridViewCard.GetFocusedRowCellValue("Paymoney") & ","
                            strsql += AddParam(GridViewCard.GetFocusedRowCellValue("RefNo")) & ","
                            strsql += AddParam(GridViewCard.GetFocusedRowCellValue("Refdoctax")) & ","
                            strsql += "" & "" & GridViewCard.GetFocusedRowCellValue("Loan_remain") & ","
                            strsql += "" & "" & GridViewCard.GetFocusedRowCellValue("Interres_remain") & ","
                            strsql += "" & "" & GridViewCard.GetFocusedRowCellValue("Tax_remain") & ","
                            strsql += "" & "" & GridViewCard.GetFocusedRowCellValue("All_remain") & ","
                            ' Status is cut to its first character, like the header combos.
                            strsql += AddParam(Mid(GridViewCard.GetFocusedRowCellValue("Status"), 1, 1)) & ")"
                        Else
                            strsql = "INSERT INTO Arcarddetail ( Contractno, Item, Dateline, Daypay, Totalday,Paymoney,RefNo,Refdoctax,Loan_remain, "
                            strsql += " Interres_remain,Tax_remain, All_remain,Status ) Values (" & AddParam(TxtContractno.Text) & ","
                            strsql += "" & "" & GridViewCard.GetFocusedRowCellValue("Item") & ","
                            strsql += "'" & CheckDate(GridViewCard.GetFocusedRowCellValue("Dateline")) & "',"
                            strsql += "'" & CheckDate(GridViewCard.GetFocusedRowCellValue("Daypay")) & "',"
                            strsql += "" & "" & GridViewCard.GetFocusedRowCellValue("Totalday") & ","
                            strsql += "" & "" & GridViewCard.GetFocusedRowCellValue("Paymoney") & ","
                            strsql += AddParam(GridViewCard.GetFocusedRowCellValue("RefNo")) & ","
                            strsql += AddParam(GridViewCard.GetFocusedRowCellValue("Refdoctax")) & ","
                            strsql += "" & "" & GridViewCard.GetFocusedRowCellValue("Loan_remain") & ","
                            strsql += "" & "" & GridViewCard.GetFocusedRowCellValue("Interres_remain") & ","
                            strsql += "" & "" & GridViewCard.GetFocusedRowCellValue("Tax_remain") & ","
                            strsql += "" & "" & GridViewCard.GetFocusedRowCellValue("All_remain") & ","
                            strsql += AddParam(Mid(GridViewCard.GetFocusedRowCellValue("Status"), 1, 1)) & ")"
                        End If
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strsql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    GridViewCard.MoveNext()
                Next
                ' Focus is returned to the first row after the loop.
                GridViewCard.MoveFirst()
                GridViewSecure.MoveFirst()
                For a = 0 To GridViewSecure.RowCount - 1
                    ' Concatenating with an empty string lets a Nothing SecuID compare as empty,
                    ' so blank guarantor rows are skipped.
                    If "" & GridViewSecure.GetFocusedRowCellValue("SecuID") <> "" Then
                        myCmd.Parameters.Clear()
                        strsql = "INSERT INTO Arcardsecure ( Contractno, SecuID,Secutitle, Secuname, Relations)"
                        strsql += " Values (" & AddParam(TxtContractno.Text) & ","
                        strsql += AddParam(GridViewSecure.GetFocusedRowCellValue("SecuID")) & ","
                        strsql += AddParam(GridViewSecure.GetFocusedRowCellValue("Secutitle")) & ","
                        strsql += AddParam(GridViewSecure.GetFocusedRowCellValue("Secuname")) & ","
                        strsql += AddParam(GridViewSecure.GetFocusedRowCellValue("Relations")) & ")"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strsql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    GridViewSecure.MoveNext()
                Next
                GridViewSecure.MoveFirst()
                myCmd.Parameters.Clear()
                ' The audit entry uses action "A" and the same connection, command and
                ' transaction, so it commits together with the card.
                Select Case myDatabasetype
                    Case 0
                        Call SaveLogAccess(Me.Text, Me.Name, TxtContractno.Text, "A", "", myConn, myCmd, myTr)
                    Case 1
                        Call SaveLogSQLServer(Me.Text, Me.Name, TxtContractno.Text, "A", "", myConn, myCmd, myTr)
                    Case 2
                        Call SaveLogMySQL(Me.Text, Me.Name, TxtContractno.Text, "A", "", myConn, myCmd, myTr)
                End Select
                ' Commit comes only after every insert and update succeeded; the form is cleared
                ' afterwards only when the clear setting is "Y".
                myTr.Commit()
                myConn.Close()
                If myClearText = "Y" Then Call ClearText()

            End If
            'End Insert Head
        Catch ex As Exception
            ' Any failure in any step shows the message and lands here, so no partial card stays
            ' committed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback is wrapped because the transaction may be unset or already finished, and
            ' its own exception is ignored.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            ' Runs on every path, including the early exits, so the connection is always closed.
            myConn.Close()
        End Try
    End Sub
End Class
