Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the edited contract in one ReadCommitted transaction. It confirms the contract exists,
    ''' then frees the stock item the stored header points to, rewrites the header from the form,
    ''' links the newly chosen stock item, and replaces all Arcarddetail and Arcardsecure rows with
    ''' the grid contents. It then writes an edit log entry and commits. Any exception rolls back
    ''' every step together.
    ''' </summary>
    Private Sub EditData()
        Dim i As Integer
        Dim Sql As String
        Dim mytmpSqldr As SqlClient.SqlDataReader
        Dim myTmpOledr As OleDb.OleDbDataReader
        Dim myTmpMysqldr As MySql.Data.MySqlClient.MySqlDataReader
        Dim mySqltr As SqlClient.SqlTransaction
        Dim myOledtr As OleDb.OleDbTransaction
        Dim myMysqltr As MySql.Data.MySqlClient.MySqlTransaction
        ' These hold the customer's tax id and branch code from Arhistory. They are not taken from
        ' the form and stay empty when no history row exists.
        Dim Artaxid As String
        Dim Artbranchcode As String
        ' Doubles single quotes so a value cannot end the SQL literal early. MySQL also treats a
        ' backslash as an escape inside string literals, so backslashes are doubled there too.
        ' Null and DBNull become an empty string.
        Dim SqlText As Func(Of Object, String) = Function(v As Object)
                                                     ' Example: O'Neil becomes O''Neil. On MySQL, a path
                                                     ' such as C:\tmp also becomes C:\\tmp.
                                                     If v Is Nothing OrElse IsDBNull(v) Then Return ""
                                                     Dim s As String = Replace(CStr(v), "'", "''")
                                                     If myDatabasetype = 2 Then s = Replace(s, "\", "\\")
                                                     Return s
                                                 End Function
        ' Numbers are written unquoted. A DBNull cell makes CDec throw, and that rolls back the
        ' whole edit.
        Dim SqlNumber As Func(Of Object, String) = Function(v As Object) CStr(CDec(v))
        ' Users without edit rights leave silently, with no message.
        If mCanedit = "N" Then Exit Sub
        ' Trim makes a contract number of only spaces count as empty. Nothing has been opened yet,
        ' so leaving here needs no cleanup.
        If Trim(TxtContractno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Answering No returns before the Try block, so the Finally below does not run and the
        ' form mode is unchanged.
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Return
        ' The provider is chosen by myDatabasetype: 0 OleDb, 1 SqlClient, 2 MySQL. The log call at
        ' the end branches the same way.
        Select Case (myDatabasetype)
            ' A fresh connection and command are created on each call and assigned to the
            ' form-level myConn and myCmd, which every later step reuses.
            Case 0
                myConn = New OleDb.OleDbConnection()
                myCmd = New OleDb.OleDbCommand()
            Case 1
                myConn = New SqlClient.SqlConnection()
                myCmd = New SqlClient.SqlCommand()
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection()
                myCmd = New MySql.Data.MySqlClient.MySqlCommand()
        End Select
        ' Sql is reset so the text of an earlier call does not carry over.
        Sql = ""
        'Create Connection
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                ' myStrConn is the shared connection string for whichever provider was chosen
                ' above.
                .ConnectionString = myStrConn
                .Open()
            End With
            'Check in active table
            Sql = "Select * From  Arcardhead " & _
                  "Where Contractno='" & SqlText(TxtContractno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                ' The existence check runs before BeginTransaction, so a missing contract exits
                ' without starting a transaction.
                mySqldr = .ExecuteReader()
            End With
            ' Read's return value is ignored; HasRows alone decides whether the contract exists.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                ' Exit Sub inside Try still runs the Finally block, so the form is also switched
                ' back to Add mode on this path.
                Exit Sub
            Else
                ' The reader must be closed before the same connection runs another command.
                mySqldr.Close()
            End If
            'Start Transaction
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            'Check Refproduct
            If Mid(ComboCardstatus.Text, 1, 1) = "7" Then TxtRefproduct.Text = ""  'Cancel contract, delete refproduct
            ' These defaults stay in place if the header row is not found. An empty Stgroup then
            ' skips the release step.
            Dim Quan As Decimal = 0
            Dim Stgroup As String = ""
            Dim Refproduct As String = ""
            'Check in head file
            Sql = "Select * From Arcardhead Where Contractno='" & SqlText(TxtContractno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                ' Each command run after BeginTransaction is given myTr. The providers reject a
                ' command on a connection with a pending transaction unless the command carries
                ' that transaction.
                .Transaction = myTr
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The stored values, not the form's, decide which stock item is freed. A DBNull in
                ' any of these three columns fails the conversion and rolls back the edit.
                Quan = mySqldr.Item("Quan")
                Stgroup = mySqldr.Item("Stgroup")
                Refproduct = mySqldr.Item("Refproduct")
            End If
            mySqldr.Close()
            ' This frees the old stock item before the new one is linked. If the same item is
            ' kept, it is cleared here and set back to 'Y' after the header update. Reversing the
            ' order would leave it freed.
            If Trim(Stgroup).Length > 0 Then
                ' Stgroup codes map to stock tables: 1 Electronic, 2 Car, 3 Property, 4 Other.
                ' Each table has its own key column for Refproduct.
                If Stgroup = "1" Then
                    ' Releasing clears the item's Arcardtype and back-link and sets its stock flag
                    ' to 'N'. If no row has that key, zero rows change and no error is raised.
                    Sql = "Update Electronic Set Arcardtype = '',Electronic_stock = 'N',Refproduct='' "
                    Sql = Sql & "Where Electronic_SN = '" & SqlText(Refproduct) & "'"
                End If
                If Stgroup = "2" Then
                    Sql = "Update Car Set Arcardtype = '',Car_stock = 'N',Refproduct='' "
                    Sql = Sql & "Where Car_machineno = '" & SqlText(Refproduct) & "'"
                End If
                If Stgroup = "3" Then
                    Sql = "Update Property Set Arcardtype = '',Property_stock = 'N',Refproduct='' "
                    Sql = Sql & "Where PropertyID = '" & SqlText(Refproduct) & "'"
                End If
                If Stgroup = "4" Then
                    Sql = "Update Other Set Arcardtype = '',Other_stock = 'N',Refproduct='' "
                    Sql = Sql & "Where OtherID = '" & SqlText(Refproduct) & "'"
                End If
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
            End If
            'Get tax id , branch code
            Artaxid = ""
            Artbranchcode = ""
            ' The customer is looked up by the IDCard currently on the form, so a changed customer
            ' brings that customer's tax id and branch.
            Sql = "Select * From Arhistory Where IDCard='" & SqlText(TxtIDCard.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' ToString turns a DBNull column into an empty string, so a missing tax id or
                ' branch code does not throw here.
                Artaxid = mySqldr.Item("Artaxid").ToString()
                Artbranchcode = mySqldr.Item("Arbranchcode").ToString()
            End If
            mySqldr.Close()
            'Update head file
            Sql = "Update  Arcardhead Set "
            ' The CheckDate result is wrapped in quotes as a string literal. Firstpayday below is
            ' written the same way.
            Sql = Sql & "Days='" & CheckDate(TxtDays.DateTime) & "',"
            Sql = Sql & "IDCard='" & SqlText(TxtIDCard.Text) & "',"
            Sql = Sql & "Artitle='" & SqlText(TxtArtitle.Text) & "',"
            Sql = Sql & "Arname='" & SqlText(TxtArname.Text) & "',"
            Sql = Sql & "Artaxid='" & SqlText(Artaxid) & "',"
            Sql = Sql & "Arbranchcode='" & SqlText(Artbranchcode) & "',"
            ' Only the first character of each combo's text is stored as the code, so each combo
            ' item must begin with its one-character code.
            Sql = Sql & "Artype='" & SqlText(Mid(ComboArtype.Text, 1, 1)) & "',"
            Sql = Sql & "Cardstatus='" & SqlText(Mid(ComboCardstatus.Text, 1, 1)) & "',"
            Sql = Sql & "Stgroup='" & SqlText(Mid(ComboStgroup.Text, 1, 1)) & "',"
            Sql = Sql & "Refproduct='" & SqlText(TxtRefproduct.Text) & "',"
            ' Numeric editors are written unquoted via CStr of their Value. A null Value produces
            ' an empty string here, and the UPDATE then fails and rolls back.
            Sql = Sql & "Quan=" & CStr(TxtQuan.Value) & ","
            Sql = Sql & "Amount=" & CStr(TxtAmount.Value) & ","
            Sql = Sql & "Price=" & CStr(TxtPrice.Value) & ","
            Sql = Sql & "Down=" & CStr(TxtDown.Value) & ","
            Sql = Sql & "Loan=" & CStr(TxtLoan.Value) & ","
            Sql = Sql & "Interestrate=" & CStr(TxtInterestrate.Value) & ","
            Sql = Sql & "Interesttype='" & SqlText(Mid(ComboInteresttype.Text, 1, 1)) & "',"
            Sql = Sql & "Paymenttype='" & SqlText(Mid(ComboPaymenttype.Text, 1, 1)) & "',"
            Sql = Sql & "Payment=" & CStr(TxtPayment.Value) & ","
            Sql = Sql & "Interestcalc=" & CStr(TxtInterestcalc.Value) & ","
            Sql = Sql & "Interesting=" & CStr(TxtInteresting.Value) & ","
            Sql = Sql & "Total=" & CStr(TxtTotal.Value) & ","
            Sql = Sql & "Taxtype='" & SqlText(Mid(ComboTaxtype.Text, 1, 1)) & "',"
            Sql = Sql & "Taxrate=" & CStr(TxtTaxrate.Value) & ","
            Sql = Sql & "Vat=" & CStr(TxtVat.Value) & ","
            Sql = Sql & "Totalall=" & CStr(TxtTotalall.Value) & ","
            Sql = Sql & "Loan_pay=" & CStr(TxtLoan_pay.Value) & ","
            Sql = Sql & "Interres_pay=" & CStr(TxtInterres_pay.Value) & ","
            Sql = Sql & "Vat_pay=" & CStr(TxtVat_pay.Value) & ","
            Sql = Sql & "Pay=" & CStr(TxtPay.Value) & ","
            Sql = Sql & "Payround=" & CStr(TxtPayround.Value) & ","
            Sql = Sql & "Payday=" & CStr(TxtPayday.Value) & ","
            Sql = Sql & "Paytype='" & SqlText(Mid(ComboPaytype.Text, 1, 1)) & "',"
            Sql = Sql & "Paytypedes='" & SqlText(TxtPaytypedes.Text) & "',"
            Sql = Sql & "Personcode='" & SqlText(TxtPersoncode.Text) & "',"
            Sql = Sql & "Personname='" & SqlText(TxtPersonname.Text) & "',"
            Sql = Sql & "Zonecode='" & SqlText(TxtZonecode.Text) & "',"
            Sql = Sql & "Zonedes='" & SqlText(TxtZonedes.Text) & "',"
            Sql = Sql & "Salecode='" & SqlText(TxtSalecode.Text) & "',"
            Sql = Sql & "Saledes='" & SqlText(TxtSaledes.Text) & "',"
            Sql = Sql & "Comments='" & SqlText(TxtComments.Text) & "',"
            Sql = Sql & "Finetype='" & SqlText(Mid(ComboFinetype.Text, 1, 1)) & "',"
            Sql = Sql & "Firstpayday='" & CheckDate(TxtFirstpayday.DateTime) & "',"
            ' This is the last SET item, so it has no trailing comma. A new column added after it
            ' must also move the comma.
            Sql = Sql & "Taxcalctype='" & SqlText(Mid(ComboTaxcalctype.Text, 1, 1)) & "' "
            ' The WHERE clause uses the same text-box contract number as the existence check, so
            ' this edit cannot change the contract number itself.
            Sql = Sql & " Where Contractno='" & SqlText(TxtContractno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' The new item is marked in stock 'Y' and points back to this contract number. An
            ' empty Refproduct skips linking.
            If Trim(TxtRefproduct.Text).Length > 0 Then
                ' The new link uses the combo's current group. Example: the stored group 2 with
                ' car X and a new group 1 with serial Y first frees car X above, then marks Y as
                ' 'Y' with Refproduct set to this contract.
                If Mid(ComboStgroup.Text, 1, 1) = "1" Then
                    ' Arcardtype '1' marks the item as tied to a contract. Release writes ''
                    ' instead.
                    Sql = "Update Electronic Set Arcardtype = '1',Electronic_stock = 'Y',Refproduct='" & SqlText(TxtContractno.Text) & "' "
                    Sql = Sql & "Where Electronic_SN = '" & SqlText(TxtRefproduct.Text) & "'"
                End If
                If Mid(ComboStgroup.Text, 1, 1) = "2" Then
                    Sql = "Update Car Set Arcardtype = '1',Car_stock = 'Y',Refproduct='" & SqlText(TxtContractno.Text) & "' "
                    Sql = Sql & "Where Car_machineno = '" & SqlText(TxtRefproduct.Text) & "'"
                End If
                If Mid(ComboStgroup.Text, 1, 1) = "3" Then
                    Sql = "Update Property Set Arcardtype = '1',Property_stock = 'Y',Refproduct='" & SqlText(TxtContractno.Text) & "' "
                    Sql = Sql & "Where PropertyID = '" & SqlText(TxtRefproduct.Text) & "'"
                End If
                If Mid(ComboStgroup.Text, 1, 1) = "4" Then
                    Sql = "Update Other Set Arcardtype = '1',Other_stock = 'Y',Refproduct='" & SqlText(TxtContractno.Text) & "' "
                    Sql = Sql & "Where OtherID = '" & SqlText(TxtRefproduct.Text) & "'"
                End If
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
            End If
            ' The whole payment schedule is deleted and rebuilt from the grid, so any row not in
            ' the grid is lost on commit.
            Sql = "Delete From Arcarddetail "
            ' Deleting by contract number alone removes every stored instalment before the grid
            ' rows are inserted, so the grid must hold the full schedule.
            Sql = Sql & "Where Contractno='" & SqlText(TxtContractno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            'update detail file
            GridViewCard.MoveFirst()
            ' GetFocusedRowCellValue reads only the focused row, so the loop moves focus instead
            ' of indexing by i. MoveFirst before the loop and MoveNext at the end of each pass
            ' keep pass i on row i. Example: 3 rows give passes 0, 1 and 2 with three MoveNext
            ' calls.
            For i = 0 To GridViewCard.RowCount - 1
                ' Rows with an empty Item are skipped and not saved.
                If Not GridViewCard.GetFocusedRowCellValue("Item").ToString.Length = 0 Then
                    ' An unpaid instalment has no Daypay. The column is left out of the INSERT
                    ' instead of writing an empty date.
                    If IsDBNull(GridViewCard.GetFocusedRowCellValue("Daypay")) Then
                        ' Daypay is absent from both the column list and the values here, so the
                        ' database default applies to it.
                        Sql = "INSERT INTO Arcarddetail ( Contractno, Item, Dateline, Totalday,Paymoney,RefNo,Refdoctax,Loan_remain, "
                        Sql = Sql & " Interres_remain,Tax_remain, All_remain,Status ) Values ('" & SqlText(TxtContractno.Text) & "',"
                        Sql = Sql & "'" & SqlText(GridViewCard.GetFocusedRowCellValue("Item")) & "',"
                        Sql = Sql & "'" & CheckDate(GridViewCard.GetFocusedRowCellValue("Dateline")) & "',"
                        ' SqlNumber turns each grid number into an unquoted decimal literal.
                        ' Example: 1500.5 becomes 1500.5 in the text, shown with the current
                        ' culture's decimal separator.
                        Sql = Sql & "" & SqlNumber(GridViewCard.GetFocusedRowCellValue("Totalday")) & ","
                        Sql = Sql & "" & SqlNumber(GridViewCard.GetFocusedRowCellValue("Paymoney")) & ","
                        Sql = Sql & "'" & SqlText(GridViewCard.GetFocusedRowCellValue("RefNo")) & "',"
                        Sql = Sql & "'" & SqlText(GridViewCard.GetFocusedRowCellValue("Refdoctax")) & "',"
                        Sql = Sql & "" & SqlNumber(GridViewCard.GetFocusedRowCellValue("Loan_remain")) & ","
                        Sql = Sql & "" & SqlNumber(GridViewCard.GetFocusedRowCellValue("Interres_remain")) & ","
                        Sql = Sql & "" & SqlNumber(GridViewCard.GetFocusedRowCellValue("Tax_remain")) & ","
                        Sql = Sql & "" & SqlNumber(GridViewCard.GetFocusedRowCellValue("All_remain")) & ","
                        ' Only the first character of the Status cell is stored, the same
                        ' one-character code rule used for the combos.
                        Sql = Sql & "'" & SqlText(Mid(GridViewCard.GetFocusedRowCellValue("Status"), 1, 1)) & "')"
                    Else
                        ' This branch adds Daypay in fourth place in both the column list and the
                        ' values. The two lists must stay in the same order.
                        Sql = "INSERT INTO Arcarddetail ( Contractno, Item, Dateline, Daypay, Totalday,Paymoney,RefNo,Refdoctax,Loan_remain, "
                        Sql = Sql & " Interres_remain,Tax_remain, All_remain,Status ) Values ('" & SqlText(TxtContractno.Text) & "',"
                        Sql = Sql & "'" & SqlText(GridViewCard.GetFocusedRowCellValue("Item")) & "',"
                        Sql = Sql & "'" & CheckDate(GridViewCard.GetFocusedRowCellValue("Dateline")) & "',"
                        Sql = Sql & "'" & CheckDate(GridViewCard.GetFocusedRowCellValue("Daypay")) & "',"
                        Sql = Sql & "" & SqlNumber(GridViewCard.GetFocusedRowCellValue("Totalday")) & ","
                        Sql = Sql & "" & SqlNumber(GridViewCard.GetFocusedRowCellValue("Paymoney")) & ","
                        Sql = Sql & "'" & SqlText(GridViewCard.GetFocusedRowCellValue("RefNo")) & "',"
                        Sql = Sql & "'" & SqlText(GridViewCard.GetFocusedRowCellValue("Refdoctax")) & "',"
                        Sql = Sql & "" & SqlNumber(GridViewCard.GetFocusedRowCellValue("Loan_remain")) & ","
                        Sql = Sql & "" & SqlNumber(GridViewCard.GetFocusedRowCellValue("Interres_remain")) & ","
                        Sql = Sql & "" & SqlNumber(GridViewCard.GetFocusedRowCellValue("Tax_remain")) & ","
                        Sql = Sql & "" & SqlNumber(GridViewCard.GetFocusedRowCellValue("All_remain")) & ","
                        Sql = Sql & "'" & SqlText(Mid(GridViewCard.GetFocusedRowCellValue("Status"), 1, 1)) & "')"
                    End If
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                ' MoveNext runs for skipped rows too, so focus keeps pace with i.
                GridViewCard.MoveNext()
            Next
            ' This puts focus back on the first row after the walk.
            GridViewCard.MoveFirst()
            'update reference secure
            Sql = "Delete From Arcardsecure "
            ' Guarantor rows are rebuilt the same way as the schedule: all are deleted, then the
            ' grid rows are re-inserted.
            Sql = Sql & "Where Contractno='" & SqlText(TxtContractno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            GridViewSecure.MoveFirst()
            ' This walks focus across the rows the same way as the schedule loop above.
            For i = 0 To GridViewSecure.RowCount - 1
                ' SqlText maps Nothing and DBNull to an empty string, so rows with a null SecuID
                ' are skipped as well as rows with a blank one.
                If SqlText(GridViewSecure.GetFocusedRowCellValue("SecuID")) <> "" Then
                    Sql = "INSERT INTO Arcardsecure ( Contractno, SecuID,Secutitle, Secuname, Relations)"
                    Sql = Sql & " Values ('" & SqlText(TxtContractno.Text) & "',"
                    Sql = Sql & "'" & SqlText(GridViewSecure.GetFocusedRowCellValue("SecuID")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewSecure.GetFocusedRowCellValue("Secutitle")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewSecure.GetFocusedRowCellValue("Secuname")) & "',"
                    Sql = Sql & "'" & SqlText(GridViewSecure.GetFocusedRowCellValue("Relations")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewSecure.MoveNext()
            Next
            ' This puts focus back on the first guarantor row after the walk.
            GridViewSecure.MoveFirst()
            ' The log is written with the same connection and transaction, so the "E" log entry
            ' commits or rolls back together with the edit.
            Select Case (myDatabasetype)
                ' The log receives the form caption, form name, contract number and action code
                ' "E", plus the open connection, command and transaction.
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtContractno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtContractno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtContractno.Text, "E", "", myConn, myCmd, myTr)
            End Select
            'CommitTrans
            myTr.Commit()
            ' The connection is closed right after commit. The Finally block's second Close then
            ' has no effect.
            myConn.Close()
            ' The form is cleared only after a successful commit.
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            'RollbackTrans
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' If the failure came before BeginTransaction, this call started no transaction. Any
            ' error from Rollback is swallowed so the message already shown stands.
            Try
                ' A Rollback after a failed step undoes the released and linked stock flags, the
                ' header update and the rebuilt rows together.
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' The form returns to Add mode whether the edit succeeded or failed. Closing an
            ' already closed connection here has no effect.
            Text = SetMode(mFormtext, "Add")
            ' Finally also runs after the not-found exit and after ClearText, so the caption is
            ' always reset to Add mode once the Try block is entered.
            myConn.Close()
        End Try
    End Sub

End Class
