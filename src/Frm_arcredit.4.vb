Imports MySql.Data.MySqlClient
Partial Public Class Frm_arcredit
    Inherits Form

    ''' <summary>
    ''' Saves a new credit contract from the form: it checks permission, a non-blank contract number
    ''' and user confirmation, then does all database work on the shared myConn, myCmd and myTr
    ''' fields inside one ReadCommitted transaction. It can assign the next number from the Docno
    ''' counter, rejects a duplicate contract number, copies tax id and branch code from the
    ''' Arhistory row that matches IDCard, and writes the Arcredithead row. It then links the
    ''' referenced stock item to the contract and inserts rows taken from the installment, secure
    ''' and interest grids. Last, it writes an "A" log entry, commits, and can clear the form. Any
    ''' exception shows an error, rolls back and leaves no partial contract.
    ''' </summary>
    Private Sub AddData()
        ' The method does nothing when mCanadd is "N"; any other value lets the save go ahead.
        If mCanadd = "N" Then Exit Sub
        ' The contract number must contain something other than spaces, even when a generated
        ' number will replace it later.
        If Trim(TxtContractno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        ' The provider classes depend on myDatabasetype (0, 1 or 2). Every later command reuses
        ' these two shared objects. Any other value keeps whatever objects the fields already
        ' held.
        Select Case myDatabasetype
            Case 0 'OleDb
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 'SQLServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim SQL As String = ""
        Try
            With myConn
                ' The connection is closed first if it is open, because its connection string
                ' cannot be changed while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Each later command sets Transaction to myTr, so the counter update, the inserts, the
            ' stock update and the log all commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            SQL = "Select * From  Arcredithead Where Contractno='" & SqlText(TxtContractno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' HasRows tells whether the query returned any row at all, so one Read is enough to
            ' decide whether the contract number already exists.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                ' This early exit never commits, and the Finally block closes the connection
                ' again.
                myConn.Close()
                Exit Sub
            Else
                mySqldr.Close()
            End If
            ' A number is generated only when both myRunDoc and mChkrundoc are "Y". Otherwise the
            ' number the user typed is kept.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    Dim runDoc As Integer = 0
                    SQL = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SQL
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The new number is the stored prefix followed by RunDigit of the counter
                        ' plus one. For example, a counter of 41 builds the number from the prefix
                        ' and RunDigit(42), and 42 is written back below.
                        TxtContractno.Text = mySqldr("Arcreditdocref") & RunDigit(mySqldr("Arcreditdocrun") + 1)
                        runDoc = mySqldr("Arcreditdocrun")
                        runDoc += 1
                        mySqldr.Close()
                        ' The Update has no Where clause, so it changes the counter on every Docno
                        ' row. It runs inside myTr, so a later rollback restores the old counter.
                        SQL = "Update Docno Set  Arcreditdocrun=" & runDoc & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = SQL
                            .Connection = myConn
                            .Transaction = myTr
                            mySqldr = .ExecuteReader
                        End With

                    End If
                    ' Closes either the reader opened by the Update or the empty Docno reader. If
                    ' Docno has no rows, the number typed on the form is used unchanged.
                    mySqldr.Close()
                    SQL = "Select * From  Arcredithead Where Contractno='" & SqlText(TxtContractno.Text) & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SQL
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    ' The generated number is checked again. If it is taken, the rollback undoes
                    ' the counter increment, so the same number will be offered next time.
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
            Dim artaxid As String = ""
            Dim arbranchcode As String = ""
            ' Only the first matching Arhistory row is used. If no row matches IDCard, tax id and
            ' branch code are saved as empty strings.
            SQL = "Select * From Arhistory Where IDCard='" & SqlText(TxtIDCard.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                artaxid = mySqldr("Artaxid").ToString()
                arbranchcode = mySqldr("Arbranchcode").ToString()
            End If
            mySqldr.Close()
            ' Each combo value is stored as its first character only (Mid(...,1,1)). Numeric
            ' editor values are added without quotes, and dates pass through CheckDate.
            SQL = "INSERT INTO Arcredithead ( Contractno , Days , IDCard, Artitle , Arname, Artaxid, Arbranchcode, Artype, Cardstatus, Stgroup, Refproduct, "
            SQL &= " Quan, Amount, Price, Down, Loan, Interestrate, Payment, Taxtype, Taxrate, Taxcalctype, Interesting, Vat, Totalall, "
            SQL &= " Lowpayment, Monthpayment, Payday, Firstpayday, Paytype, Paytypedes, Personcode, Personname, "
            SQL &= " Zonecode, Zonedes, Salecode, Saledes, Comments, Finetype,Assetcode,Assetdes ) VALUES ("
            SQL &= "'" & SqlText(TxtContractno.Text) & "',"
            SQL &= "'" & CheckDate(TxtDays.DateTime) & "',"
            SQL &= "'" & SqlText(TxtIDCard.Text) & "',"
            SQL &= "'" & SqlText(TxtArtitle.Text) & "',"
            SQL &= "'" & SqlText(TxtArname.Text) & "',"
            SQL &= "'" & SqlText(artaxid) & "',"
            SQL &= "'" & SqlText(arbranchcode) & "',"
            SQL &= "'" & Mid(ComboArtype.Text, 1, 1) & "',"
            SQL &= "'" & Mid(ComboCardstatus.Text, 1, 1) & "',"
            SQL &= "'" & Mid(ComboStgroup.Text, 1, 1) & "',"
            SQL &= "'" & SqlText(TxtRefproduct.Text) & "',"
            SQL &= "" & TxtQuan.Value & ","
            SQL &= "" & TxtAmount.Value & ","
            SQL &= "" & TxtPrice.Value & ","
            SQL &= "" & TxtDown.Value & ","
            SQL &= "" & TxtLoan.Value & ","
            SQL &= "" & TxtInterestrate.Value & ","
            SQL &= "" & TxtPayment.Value & ","
            SQL &= "'" & Mid(ComboTaxtype.Text, 1, 1) & "',"
            SQL &= "" & TxtTaxrate.Value & ","
            SQL &= "'" & Mid(ComboTaxcalctype.Text, 1, 1) & "',"
            SQL &= "" & TxtInteresting.Value & ","
            SQL &= "" & TxtVat.Value & ","
            SQL &= "" & TxtTotalall.Value & ","
            SQL &= "" & TxtLowpayment.Value & ","
            SQL &= "" & TxtMonthpayment.Value & ","
            SQL &= "" & TxtPayday.Value & ","
            SQL &= "'" & CheckDate(TxtFirstpayday.DateTime) & "',"
            SQL &= "'" & Mid(ComboPaytype.Text, 1, 1) & "',"
            SQL &= "'" & SqlText(TxtPaytypedes.Text) & "',"
            SQL &= "'" & SqlText(TxtPersoncode.Text) & "',"
            SQL &= "'" & SqlText(TxtPersonname.Text) & "',"
            SQL &= "'" & SqlText(TxtZonecode.Text) & "',"
            SQL &= "'" & SqlText(TxtZonedes.Text) & "',"
            SQL &= "'" & SqlText(TxtSalecode.Text) & "',"
            SQL &= "'" & SqlText(TxtSaledes.Text) & "',"
            SQL &= "'" & SqlText(TxtComments.Text) & "',"
            SQL &= "'" & Mid(ComboFinetype.Text, 1, 1) & "',"
            SQL &= "'" & SqlText(TxtAssetcode.Text) & "',"
            SQL &= "'" & SqlText(TxtAssetdes.Text) & "' ) "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' The stock item is linked only when a reference is entered and the group's first
            ' character is 1 to 4. That guard makes sure one of the four branches below replaces
            ' SQL. Without it, the header insert would run a second time.
            If Trim(TxtRefproduct.Text).Length > 0 AndAlso Mid(ComboStgroup.Text, 1, 1) Like "[1-4]" Then
                If (Mid(ComboStgroup.Text, 1, 1) = "1") Then
                    ' Each group updates its own stock table, matched on that table's key column.
                    ' It sets Arcardtype to '2', sets the stock flag to 'Y' and stores the
                    ' contract number in Refproduct.
                    SQL = "Update Electronic Set Arcardtype = '2',Electronic_stock = 'Y',Refproduct='" & SqlText(TxtContractno.Text) & "' "
                    SQL &= "Where Electronic_SN = '" & SqlText(TxtRefproduct.Text) & "'"
                End If
                If (Mid(ComboStgroup.Text, 1, 1) = "2") Then
                    SQL = "Update Car Set Arcardtype = '2',Car_stock = 'Y',Refproduct='" & SqlText(TxtContractno.Text) & "' "
                    SQL &= "Where Car_machineno = '" & SqlText(TxtRefproduct.Text) & "'"
                End If
                If (Mid(ComboStgroup.Text, 1, 1) = "3") Then
                    SQL = "Update Property Set Arcardtype = '2',Property_stock = 'Y',Refproduct='" & SqlText(TxtContractno.Text) & "' "
                    SQL &= "Where PropertyID = '" & SqlText(TxtRefproduct.Text) & "'"
                End If
                If (Mid(ComboStgroup.Text, 1, 1) = "4") Then
                    SQL = "Update Other Set Arcardtype = '2',Other_stock = 'Y',Refproduct='" & SqlText(TxtContractno.Text) & "' "
                    SQL &= "Where OtherID = '" & SqlText(TxtRefproduct.Text) & "'"
                End If
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SQL
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
            End If
            ' Each grid loop moves focus to the first row and then calls MoveNext once per row,
            ' RowCount times. It reads the values through the focused row.
            GridViewCard.MoveFirst()
            For i As Integer = 0 To GridViewCard.RowCount - 1
                ' Installment rows with an empty Item are skipped.
                If GridViewCard.GetFocusedRowCellValue("Item").ToString.Length <> 0 Then
                    ' When Daypay is DBNull, the Daypay column is left out of the insert. The
                    ' second form includes Daypay as a date through CheckDate. The other columns
                    ' are the same in both forms.
                    If IsDBNull(GridViewCard.GetFocusedRowCellValue("Daypay")) Then
                        SQL = "INSERT INTO Arcreditdetail ( Contractno, Item, Dateline, Dayinmonth, Totalday, RefNo, Refdoctax,  "
                        SQL &= " Loanpay, Interrespay, Tradepay, Taxpay, Paymoney, Finemoney, Loanremain,"
                        SQL &= " Interresremain,Taxremain, Allremain, Status,Interestitem ) Values ('" & SqlText(TxtContractno.Text) & "',"
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Item") & ","
                        SQL &= "'" & CheckDate(GridViewCard.GetFocusedRowCellValue("Dateline")) & "',"
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Dayinmonth") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Totalday") & ","
                        SQL &= "'" & GridViewCard.GetFocusedRowCellValue("RefNo") & "',"
                        SQL &= "'" & GridViewCard.GetFocusedRowCellValue("Refdoctax") & "',"
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Loanpay") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Interrespay") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Tradepay") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Taxpay") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Paymoney") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Finemoney") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Loanremain") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Interresremain") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Taxremain") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Allremain") & ","
                        ' Only the first character of the grid's Status text is stored, in the
                        ' same way as the combo values in the header.
                        SQL &= "'" & Mid(GridViewCard.GetFocusedRowCellValue("Status"), 1, 1) & "',"
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Interestitem") & ")"
                    Else
                        SQL = "INSERT INTO Arcreditdetail ( Contractno, Item, Dateline, Daypay, Dayinmonth, Totalday,RefNo,Refdoctax, "
                        SQL &= " Loanpay, Interrespay, Tradepay, Taxpay, Paymoney, Finemoney, Loanremain, "
                        SQL &= " Interresremain,Taxremain, Allremain,Status,Interestitem ) Values ('" & SqlText(TxtContractno.Text) & "',"
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Item") & ","
                        SQL &= "'" & CheckDate(GridViewCard.GetFocusedRowCellValue("Dateline")) & "',"
                        SQL &= "'" & CheckDate(GridViewCard.GetFocusedRowCellValue("Daypay")) & "',"
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Dayinmonth") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Totalday") & ","
                        SQL &= "'" & GridViewCard.GetFocusedRowCellValue("RefNo") & "',"
                        SQL &= "'" & GridViewCard.GetFocusedRowCellValue("Refdoctax") & "',"
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Loanpay") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Interrespay") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Tradepay") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Taxpay") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Paymoney") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Finemoney") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Loanremain") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Interresremain") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Taxremain") & ","
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Allremain") & ","
                        SQL &= "'" & Mid(GridViewCard.GetFocusedRowCellValue("Status"), 1, 1) & "',"
                        SQL &= "" & "" & GridViewCard.GetFocusedRowCellValue("Interestitem") & ")"
                    End If
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewCard.MoveNext()
            Next
            ' Focus goes back to the first row so the grid is shown from the top after saving.
            GridViewCard.MoveFirst()

            GridViewSecure.MoveFirst()
            For i As Integer = 0 To GridViewSecure.RowCount - 1
                ' A secure row is saved only when its SecuID gives a non-empty string after
                ' SqlText. Blank rows are skipped.
                If SqlText(GridViewSecure.GetFocusedRowCellValue("SecuID")) <> "" Then
                    SQL = "INSERT INTO Arcreditsecure ( Contractno, SecuID,Secutitle, Secuname, Relations)"
                    SQL &= " Values ( '" & SqlText(TxtContractno.Text) & "',"
                    SQL &= "'" & SqlText(GridViewSecure.GetFocusedRowCellValue("SecuID")) & "',"
                    SQL &= "'" & SqlText(GridViewSecure.GetFocusedRowCellValue("Secutitle")) & "',"
                    SQL &= "'" & SqlText(GridViewSecure.GetFocusedRowCellValue("Secuname")) & "',"
                    SQL &= "'" & SqlText(GridViewSecure.GetFocusedRowCellValue("Relations")) & "') "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewSecure.MoveNext()
            Next
            GridViewSecure.MoveFirst()

            GridViewInterest.MoveFirst()
            For i As Integer = 0 To GridViewInterest.RowCount - 1
                ' Only interest rows with a value above zero are saved.
                If GridViewInterest.GetFocusedRowCellValue("Interest") > 0 Then
                    SQL = "INSERT INTO Arcreditinterest ( Contractno, Items,Interest, Itemstart)"
                    SQL &= " Values ( '" & SqlText(TxtContractno.Text) & "',"
                    ' Items is the row's position in the grid, not a running count of saved rows.
                    ' If rows 1 and 3 have interest and row 2 is zero, the saved Items are 1 and
                    ' 3.
                    SQL &= "" & i + 1 & ","
                    SQL &= "'" & GridViewInterest.GetFocusedRowCellValue("Interest") & "',"
                    SQL &= "'" & GridViewInterest.GetFocusedRowCellValue("Itemstart") & "') "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewInterest.MoveNext()
            Next
            GridViewInterest.MoveFirst()

            ' The log entry for the added contract (action "A") uses the same connection, command
            ' and transaction, so it commits only together with the contract.
            Select Case myDatabasetype
                Case 0 'OleDb
                    SaveLogAccess(Me.Text, Me.Name, TxtContractno.Text, "A", "", myConn, myCmd, myTr)
                Case 1 'SQLServer
                    SaveLogSQLServer(Me.Text, Me.Name, TxtContractno.Text, "A", "", myConn, myCmd, myTr)
                Case 2 'MySQL
                    SaveLogMySQL(Me.Text, Me.Name, TxtContractno.Text, "A", "", myConn, myCmd, myTr)
            End Select
            ' The commit happens only after every insert and update has succeeded.
            myTr.Commit()
            myConn.Close()
            ' The form is cleared only after a successful commit, and only when myClearText is
            ' "Y".
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            ' The error text shown is mErrorMsg followed by the exception's message.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback is wrapped in its own Try because it can fail too, for example when the
            ' failure happened before BeginTransaction. Any error it raises is ignored so the
            ' first error message is the one shown.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' This runs on every path, including the early Exit Sub statements, so the connection
            ' is never left open.
            myConn.Close()
        End Try
    End Sub

End Class
