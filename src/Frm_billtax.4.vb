' Saves a new tax bill from the form in one transaction, on whichever provider myDatabasetype
' selects: 0 is OleDb, 1 is SQL Server and 2 is MySQL. AddData checks the contract's card status
' and may draw the next document number from the Docno counter. It then inserts the bill header
' and one detail row per grid line with a nonzero Paymoney, and stamps the bill number on covered
' installment rows. SqlParam and ResetSqlParams share the form-level myCmd, so every statement
' must start with ResetSqlParams. SqlQuote escapes text for embedding as a literal instead of
' binding it.
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary
Imports System.Data.OleDb
Imports DevExpress.Utils

Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote, and on MySQL also doubles backslashes. For example, O'Neil
    ''' becomes O''Neil, and on MySQL a\b becomes a\\b. Convert.ToString turns Nothing into an empty
    ''' string, so a null input yields "".
    ''' </summary>
    Private Function SqlQuote(ByVal mValue As Object) As String
        Dim mText As String = Convert.ToString(mValue)
        mText = mText.Replace("'", "''")
        If myDatabasetype = 2 Then mText = mText.Replace("\", "\\")
        Return mText
    End Function

    Private Sub ResetSqlParams()
        CType(myCmd, IDbCommand).Parameters.Clear()
    End Sub

    Private Function SqlParam(ByVal mValue As Object) As String
        Dim mCommand As IDbCommand = CType(myCmd, IDbCommand)
        Dim mParam As IDbDataParameter = mCommand.CreateParameter()
        mParam.ParameterName = "@p" & CStr(mCommand.Parameters.Count)
        If mValue Is Nothing Then
            mParam.Value = DBNull.Value
        Else
            mParam.Value = mValue
        End If
        mCommand.Parameters.Add(mParam)
        ' OleDb binds by position with "?", so the order of SqlParam calls must match the order
        ' the placeholders appear in the SQL text.
        If myDatabasetype = 0 Then Return "?"
        Return mParam.ParameterName
    End Function

    ''' <summary>
    ''' Saves the bill in this order: validate the form, ask for confirmation, open a transaction,
    ''' read the card status, take the number, insert the header and details, write the log, then
    ''' commit. Every command is tied to myTr, so nothing persists unless the final commit is
    ''' reached.
    ''' </summary>
    Private Sub AddData()
        Dim mSql As String
        Dim myODBCDrTrans As OleDb.OleDbDataReader
        Dim myODBCTrTrans As OleDb.OleDbTransaction
        Dim mySQLDrTrans As SqlClient.SqlDataReader
        Dim mySQLTrTrans As SqlClient.SqlTransaction
        Dim myMySQLDrTrans As MySql.Data.MySqlClient.MySqlDataReader
        Dim myMySQLTrTrans As MySql.Data.MySqlClient.MySqlTransaction
        Dim i, mRunDoc As Integer
        Dim mArtaxid, mArbranchcode, mCardstatus As String
        Dim mRun As Integer
        ' Users without add permission leave before any connection is created.
        If mCanadd = "N" Then
            Exit Sub
        End If
        ' A fresh connection and command of the matching provider are built on each save,
        ' replacing the form-level objects.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mSql = ""
        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Both required fields are checked before the confirmation prompt, so a No answer touches
        ' no database state.
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mArtaxid = ""
            mArbranchcode = ""
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ResetSqlParams()
            ' Index 0 reads the card contract tables (Arcardhead/Arcarddetail); any other index
            ' reads the credit tables.
            If Me.ComboCardtype.SelectedIndex = 0 Then
                mSql = "Select * From Arcardhead Where Contractno=" & SqlParam(TxtContractno.Text) & " "
            Else
                mSql = "Select * From Arcredithead Where Contractno=" & SqlParam(TxtContractno.Text) & " "
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' If the contract is not found, the tax id and branch code stay empty strings and the
            ' save still goes ahead.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCardstatus = mySqldr.Item("Cardstatus")
                mArtaxid = mySqldr.Item("Artaxid")
                mArbranchcode = mySqldr.Item("Arbranchcode")
                If mCardstatus = "2" Or mCardstatus = "3" Or mCardstatus = "5" Or mCardstatus = "7" Then 'สถานะ ระงับการใช้งาน หรือ รอยกเลิก ไม่สามารถตัดบิลใบกำกับภาษีได้
                    MessageBox.Show(mWarningMsg4, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Leaving here skips the commit; the Finally block still closes the
                    ' connection.
                    mySqldr.Close()
                    Exit Sub
                End If

            End If
            mySqldr.Close()
            ' The number is generated only when both running-number flags are "Y"; otherwise the
            ' typed TxtDocno is used as is.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    ResetSqlParams()
                    ' Writes the counter to itself first so its rows stay locked until commit;
                    ' another save then waits here and reads the counter only after this one ends.
                    mSql = "Update Docno Set Billtaxdocrun=Billtaxdocrun"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                    ' Only the first Docno row is read.
                    mSql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The new number is Billtaxdocref followed by RunDigit of the counter plus
                        ' one. A stored run of 41 gives RunDigit(42), and 42 is written back
                        ' below.
                        TxtDocno.Text = mySqldr.Item("Billtaxdocref") & RunDigit(mySqldr.Item("Billtaxdocrun") + 1)
                        mRunDoc = mySqldr.Item("Billtaxdocrun")
                        mRunDoc = mRunDoc + 1
                        mySqldr.Close()
                        ResetSqlParams()
                        ' The update has no Where clause, so every Docno row receives the new
                        ' counter.
                        mSql = "Update Docno Set  Billtaxdocrun=" + CStr(mRunDoc) + ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    ' Closes the reader when no Docno row was found; in the found case it was
                    ' already closed above.
                    mySqldr.Close()
                End If
            End If
            ResetSqlParams()
            ' The column list and the SqlParam calls follow the same order, which OleDb's
            ' positional "?" requires. Days is inlined through CheckDate and uses no parameter
            ' slot, and Billstatus is always the literal '1'.
            mSql = "INSERT INTO Billtaxhead ( Docno, Days ,Cardtype,Contractno, IDCard, Artitle , Arname, Araddr1, Araddr2, Artel,Artaxid,Arbranchcode, "
            mSql = mSql & " Taxtype, Taxrate, Totalpay, Totalreduce, Reduceclose, Totalamount, Totaltrade, "
            mSql = mSql & " Totaltax, Totalall, Usercode, Username, Comments,Billstatus) "
            mSql = mSql & "  VALUES ( "
            mSql = mSql & "" & SqlParam(TxtDocno.Text) & ","
            mSql = mSql & "'" & CheckDate(TxtDays.DateTime) & "',"
            ' The first character of the combo text is stored as the code; Mid on an empty text
            ' gives "".
            mSql = mSql & "" & SqlParam(Mid(ComboCardtype.Text, 1, 1)) & ","
            mSql = mSql & "" & SqlParam(TxtContractno.Text) & ","
            mSql = mSql & "" & SqlParam(TxtIDCard.Text) & ","
            mSql = mSql & "" & SqlParam(TxtArtitle.Text) & ","
            mSql = mSql & "" & SqlParam(TxtArname.Text) & ","
            mSql = mSql & "" & SqlParam(TxtAraddr1.Text) & ","
            mSql = mSql & "" & SqlParam(TxtAraddr2.Text) & ","
            mSql = mSql & "" & SqlParam(TxtArtel.Text) & ","
            mSql = mSql & "" & SqlParam(Convert.ToString(mArtaxid)) & ","
            mSql = mSql & "" & SqlParam(Convert.ToString(mArbranchcode)) & ","
            mSql = mSql & "" & SqlParam(Mid(ComboTaxtype.Text, 1, 1)) & ","
            mSql = mSql & "" & SqlParam(TxtTaxrate.Value) & ","
            mSql = mSql & "" & SqlParam(TxtTotalpay.Value) & ","
            mSql = mSql & "" & SqlParam(TxtTotalreduce.Value) & ","
            mSql = mSql & "" & SqlParam(TxtReduceclose.Value) & ","
            mSql = mSql & "" & SqlParam(TxtTotalamount.Value) & ","
            mSql = mSql & "" & SqlParam(TxtTotaltrade.Value) & ","
            mSql = mSql & "" & SqlParam(TxtTotaltax.Value) & ","
            mSql = mSql & "" & SqlParam(TxtTotalall.Value) & ","
            mSql = mSql & "" & SqlParam(TxtUsercode.Text) & ","
            mSql = mSql & "" & SqlParam(TxtUsername.Text) & ","
            mSql = mSql & "" & SqlParam(TxtComments.Text) & ","
            mSql = mSql & "'1')"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' Walks the grid by moving the focused row and reading focused-row cells, so the loop
            ' runs RowCount times. Focus is returned to the first row afterwards.
            With GridViewDetail
                .MoveFirst()
                For i = 0 To Me.GridViewDetail.RowCount - 1
                    ' Lines with zero Paymoney are skipped and produce no detail row.
                    If Me.GridViewDetail.GetFocusedRowCellValue("Paymoney") <> 0 Then
                        ResetSqlParams()
                        mSql = "INSERT INTO Billtaxdetail ( Docno, Paytype, Item, Itemend,Itemquan,Part,Paymoney,Loan_paymoney, "
                        mSql = mSql & " Interres_paymoney,Vat_paymoney ) Values (" & SqlParam(TxtDocno.Text) & ","
                        ' Only the first two characters of Paytype are stored; the same prefix
                        ' decides the "01" branch below.
                        mSql = mSql & "" & SqlParam(Mid(Me.GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2)) & ","
                        mSql = mSql & "" & "" & SqlParam(Me.GridViewDetail.GetFocusedRowCellValue("Item")) & ","
                        mSql = mSql & "" & "" & SqlParam(Me.GridViewDetail.GetFocusedRowCellValue("Itemend")) & ","
                        mSql = mSql & "" & "" & SqlParam(Me.GridViewDetail.GetFocusedRowCellValue("Itemquan")) & ","
                        mSql = mSql & "" & "" & SqlParam(Convert.ToString(Me.GridViewDetail.GetFocusedRowCellValue("Part"))) & ","
                        mSql = mSql & "" & "" & SqlParam(Me.GridViewDetail.GetFocusedRowCellValue("Paymoney")) & ","
                        mSql = mSql & "" & "" & SqlParam(Me.GridViewDetail.GetFocusedRowCellValue("Loan_paymoney")) & ","
                        mSql = mSql & "" & "" & SqlParam(Me.GridViewDetail.GetFocusedRowCellValue("Interres_paymoney")) & ","
                        mSql = mSql & "" & "" & SqlParam(Me.GridViewDetail.GetFocusedRowCellValue("Vat_paymoney")) & ")"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                        ' For "01" lines, every installment of the contract with Item between Item
                        ' and Itemend inclusive gets this bill number. Item 3 and Itemend 5 mark
                        ' items 3, 4 and 5.
                        If Mid(Me.GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "01" Then
                            If Me.ComboCardtype.SelectedIndex = 0 Then
                                ResetSqlParams()
                                mSql = "Update Arcarddetail Set Refdoctax=" & SqlParam(TxtDocno.Text) & ""
                                mSql = mSql & " Where Contractno=" & SqlParam(TxtContractno.Text) & " And "
                                mSql = mSql & "Item Between  " & SqlParam(Me.GridViewDetail.GetFocusedRowCellValue("Item")) & " And " & SqlParam(Me.GridViewDetail.GetFocusedRowCellValue("Itemend")) & " "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = mSql
                                    .Connection = myConn
                                    .Transaction = myTr
                                    .ExecuteNonQuery()
                                End With
                            Else
                                ResetSqlParams()
                                mSql = "Update Arcreditdetail Set Refdoctax=" & SqlParam(TxtDocno.Text) & ""
                                mSql = mSql & " Where Contractno=" & SqlParam(TxtContractno.Text) & " And "
                                mSql = mSql & "Item Between  " & SqlParam(Me.GridViewDetail.GetFocusedRowCellValue("Item")) & " And " & SqlParam(Me.GridViewDetail.GetFocusedRowCellValue("Itemend")) & " "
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
                    .MoveNext()
                Next
                .MoveFirst()
            End With

            ' The log routine gets the same connection, command and transaction, so the log entry
            ' commits or rolls back together with the bill.
            ResetSqlParams()
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
            End Select
            ' The form is cleared only after a successful commit, so a failed save leaves the
            ' entered data on screen.
            myTr.Commit()
            myConn.Close()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            ' Any failure shows the message and attempts a rollback; errors raised by the rollback
            ' itself are ignored.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch ex2 As Exception
            End Try
        Finally
            ' Runs on every path, including the early exit on a blocked card status.
            myConn.Close()
        End Try
    End Sub

End Class
