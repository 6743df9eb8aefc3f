' Saves edits to an existing tax bill. After checks and a confirmation, it rewrites the bill's
' header row, replaces all of its detail rows with the grid's non-zero rows, stamps the bill
' number onto matching installment rows, and writes an edit log entry, all in one transaction on
' whichever of Access, SQL Server or MySQL is configured. EditData builds each statement's text,
' and AddParam attaches the values to the shared myCmd. Every statement must therefore clear the
' parameter list first and add its values in the order they appear in the text. myConn, myCmd,
' myTr and mySqldr are form-level state shared by every step.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escapes a value for inlining in a quoted SQL literal. Nothing gives an empty string and
    ''' every single quote is doubled, so O'Brien becomes O''Brien. For MySQL each backslash is
    ''' doubled first, because MySQL treats a backslash inside a literal as an escape character.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        If myDatabasetype = DatabaseType.MySQL Then value = value.Replace("\", "\\")
        Return value.Replace("'", "''")
    End Function

    Private Function AddParam(ByVal value As Object) As String
        Dim p As IDbDataParameter = myCmd.CreateParameter()
        Dim name As String = "@p" & myCmd.Parameters.Count
        p.ParameterName = name
        p.Value = If(value, DBNull.Value)
        myCmd.Parameters.Add(p)
        If myDatabasetype = DatabaseType.MicrosoftAccess Then Return "?"
        Return name
    End Function

    Private Sub EditData()
        ' Returns silently when editing is disabled, before any connection or command is created.
        If mCanedit = "N" Then Return 'ไม่สามารถแก้ไขได้
        ' Creates a fresh connection and command for the provider matching myDatabasetype; the
        ' DirectCast calls used for logging below depend on these pairs matching.
        Select Case myDatabasetype
            Case DatabaseType.MicrosoftAccess
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.SQLServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        ' Both required fields are checked before the user is asked to confirm.
        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Only a Yes answer reaches the transaction; declining leaves the database and the form
        ' title untouched.
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            Try
                With myConn
                    ' Closes a connection left open by an earlier call before the connection
                    ' string is assigned, since the string can only be changed on a closed
                    ' connection.
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With

                ' Every statement below, the lookup included, runs on this transaction, so the
                ' header, detail and installment changes commit or roll back together.
                myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)


                '--------กรณี บันทึกการขายและบริการ------
                RecallData(myTr, TxtContractno.Text, TxtDocno.Text)
                Dim mSql As String
                Dim mArtaxid As String = ""
                Dim mArbranchcode As String = ""
                myCmd.Parameters.Clear()
                ' Looks up the customer's tax id and branch code by ID card; if no row matches,
                ' both stay empty strings and are written that way into the header.
                mSql = "Select * From Arhistory Where IDCard=" & AddParam(TxtIDCard.Text) & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                ' Read moves to the first row; only that row is used if several match.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mArtaxid = mySqldr.Item("Artaxid")
                    mArbranchcode = mySqldr.Item("Arbranchcode")
                End If
                ' The reader is closed before myCmd runs again, because SqlClient without MARS and
                ' MySQL allow only one open reader per connection.
                mySqldr.Close()

                myCmd.Parameters.Clear()
                ' Rewrites the header columns of the bill identified by Docno. Cardtype and
                ' Taxtype store only the first character of their combo's text.
                mSql = "Update  Billtaxhead Set "
                mSql = mSql & "Days=" & AddParam(CheckDate(TxtDays.DateTime)) & ","
                mSql = mSql & "Cardtype=" & AddParam(Mid(ComboCardtype.Text, 1, 1)) & ","
                mSql = mSql & "Contractno=" & AddParam(TxtContractno.Text) & ","
                mSql = mSql & "IDCard=" & AddParam(TxtIDCard.Text) & ","
                mSql = mSql & "Artitle=" & AddParam(TxtArtitle.Text) & ","
                mSql = mSql & "Arname=" & AddParam(TxtArname.Text) & ","
                mSql = mSql & "Araddr1=" & AddParam(TxtAraddr1.Text) & ","
                mSql = mSql & "Araddr2=" & AddParam(TxtAraddr2.Text) & ","
                mSql = mSql & "Artel=" & AddParam(TxtArtel.Text) & ","
                mSql = mSql & "Artaxid=" & AddParam(mArtaxid) & ","
                mSql = mSql & "Arbranchcode=" & AddParam(mArbranchcode) & ","
                mSql = mSql & "Taxtype=" & AddParam(Mid(ComboTaxtype.Text, 1, 1)) & ","
                mSql = mSql & "Taxrate=" & AddParam(TxtTaxrate.Value) & ","
                mSql = mSql & "Totalpay=" & AddParam(TxtTotalpay.Value) & ","
                mSql = mSql & "Totalreduce=" & AddParam(TxtTotalreduce.Value) & ","
                mSql = mSql & "Reduceclose=" & AddParam(TxtReduceclose.Value) & ","
                mSql = mSql & "Totalamount=" & AddParam(TxtTotalamount.Value) & ","
                mSql = mSql & "Totaltrade=" & AddParam(TxtTotaltrade.Value) & ","
                mSql = mSql & "Totaltax=" & AddParam(TxtTotaltax.Value) & ","
                mSql = mSql & "Totalall=" & AddParam(TxtTotalall.Value) & ","
                mSql = mSql & "Usercode=" & AddParam(TxtUsercode.Text) & ","
                mSql = mSql & "Username=" & AddParam(TxtUsername.Text) & ","
                mSql = mSql & "Comments=" & AddParam(TxtComments.Text) & " "
                mSql = mSql & " Where Docno=" & AddParam(TxtDocno.Text) & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With

                'Delete Detail  ทั้งหมด
                myCmd.Parameters.Clear()
                ' Removes every existing detail row so that the grid's rows become the complete
                ' new set, which also drops lines the user removed from the grid.
                mSql = "Delete From Billtaxdetail "
                mSql = mSql & "Where Docno=" & AddParam(TxtDocno.Text) & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With

                'จากนั้น  Insert
                GridViewDetail.MoveFirst()
                For I As Integer = 0 To GridViewDetail.RowCount - 1
                    ' Rows whose Paymoney is zero are neither saved nor used to update
                    ' installments.
                    If GridViewDetail.GetFocusedRowCellValue("Paymoney") <> 0 Then
                        myCmd.Parameters.Clear()
                        mSql = "INSERT INTO Billtaxdetail ( Docno, Paytype, Item, Itemend,Itemquan,Part,Paymoney,Loan_paymoney, "
                        mSql = mSql & " Interres_paymoney,Vat_paymoney ) Values (" & AddParam(TxtDocno.Text) & ","
                        ' Paytype keeps only its first two characters, the same code tested below.
                        mSql = mSql & AddParam(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2)) & ","
                        mSql = mSql & AddParam(GridViewDetail.GetFocusedRowCellValue("Item")) & ","
                        mSql = mSql & AddParam(GridViewDetail.GetFocusedRowCellValue("Itemend")) & ","
                        mSql = mSql & AddParam(GridViewDetail.GetFocusedRowCellValue("Itemquan")) & ","
                        ' Concatenating with an empty string turns a missing Part into an empty
                        ' string instead of DBNull.
                        mSql = mSql & AddParam("" & GridViewDetail.GetFocusedRowCellValue("Part")) & ","
                        mSql = mSql & AddParam(GridViewDetail.GetFocusedRowCellValue("Paymoney")) & ","
                        mSql = mSql & AddParam(GridViewDetail.GetFocusedRowCellValue("Loan_paymoney")) & ","
                        mSql = mSql & AddParam(GridViewDetail.GetFocusedRowCellValue("Interres_paymoney")) & ","
                        mSql = mSql & AddParam(GridViewDetail.GetFocusedRowCellValue("Vat_paymoney")) & ")"

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With

                        'ค้นหารายการที่จะต้อง Update บอกเลขที่ภาษี
                        If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "01" Then
                            ' Card type index 0 selects Arcarddetail; any other selection updates
                            ' Arcreditdetail.
                            If ComboCardtype.SelectedIndex = 0 Then
                                myCmd.Parameters.Clear()
                                mSql = "Update Arcarddetail Set Refdoctax=" & AddParam(TxtDocno.Text)
                                mSql = mSql & " Where Contractno=" & AddParam(TxtContractno.Text) & " And "
                                mSql = mSql & "Item Between  " & AddParam(GridViewDetail.GetFocusedRowCellValue("Item")) & " And " & AddParam(GridViewDetail.GetFocusedRowCellValue("Itemend")) & " "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = mSql
                                    .Connection = myConn
                                    .Transaction = myTr
                                    .ExecuteNonQuery()
                                End With
                            Else
                                myCmd.Parameters.Clear()
                                mSql = "Update Arcreditdetail Set Refdoctax=" & AddParam(TxtDocno.Text)
                                mSql = mSql & " Where Contractno=" & AddParam(TxtContractno.Text) & " And "
                                mSql = mSql & "Item Between  " & AddParam(GridViewDetail.GetFocusedRowCellValue("Item")) & " And " & AddParam(GridViewDetail.GetFocusedRowCellValue("Itemend")) & " "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = mSql
                                    .Connection = myConn
                                    .Transaction = myTr
                                    .ExecuteNonQuery()
                                End With
                            End If

                        End If
                    End If

                    ' Advances focus to the next row; the loop counter itself is never used to
                    ' address rows.
                    GridViewDetail.MoveNext()

                Next
                ' Refocuses the first row after the loop and clears parameters so the log routine
                ' starts with an empty list.
                GridViewDetail.MoveFirst()
                myCmd.Parameters.Clear()
                ' Writes an edit log entry with action E inside the same transaction, casting the
                ' shared objects to the provider types created at the top.
                Select Case myDatabasetype
                    Case DatabaseType.MicrosoftAccess
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "E", "", DirectCast(myConn, OleDbConnection), DirectCast(myCmd, OleDbCommand), DirectCast(myTr, OleDbTransaction))
                    Case DatabaseType.SQLServer
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "E", "", DirectCast(myConn, SqlConnection), DirectCast(myCmd, SqlCommand), DirectCast(myTr, SqlTransaction))
                    Case DatabaseType.MySQL
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "E", "", DirectCast(myConn, MySqlConnection), DirectCast(myCmd, MySqlCommand), DirectCast(myTr, MySqlTransaction))
                End Select

                ' Commit happens only after every statement and the log entry succeed; any
                ' exception before this point lands in Catch and nothing is kept.
                myTr.Commit()
                myConn.Close()
                '-----ตัดบิลใหม่-----
                If myClearText = "Y" Then ClearText()
            Catch ex As Exception
                ' Shows the error, then tries a rollback whose own failure is ignored so that it
                ' cannot replace the first error.
                MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Try
                    myTr.Rollback()
                Catch
                End Try
            Finally
                ' Runs on success and failure alike, resetting the form title to add mode and
                ' closing the connection again.
                Text = SetMode(mFormtext, "Add")
                myConn.Close()
            End Try
        End If
    End Sub

End Class
