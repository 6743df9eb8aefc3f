' Saves every row of the main grid as a numbered tax bill for the chosen date, together with its
' nonzero detail rows, inside one transaction on an OleDb, SQL Server or MySQL connection picked
' by myDatabasetype. AddData refuses to save when bills for that date already exist. It then takes
' each document number from the Docno counter, inserts the header and detail rows, stamps paid
' installment items with the new number, and writes a log entry. AddParameter and AddData share
' myCmd: every statement is built by clearing its parameters and then calling AddParameter in the
' same order the placeholders appear in the SQL text.
Imports DevExpress.XtraEditors.Repository
Imports Stimulsoft.Report.Events
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Partial Public Class Frm_billtaxcalc
    Inherits System.Windows.Forms.Form

    Private Sub AddData()
        Dim SqlAr As String
        Dim drAr As OleDbDataReader
        Dim OleTrAr As OleDbTransaction
        Dim drArsqlserver As SqlDataReader
        Dim SqlTrAr As SqlTransaction
        Dim drArmysql As MySqlDataReader
        Dim myTrmysql As MySqlTransaction
        Dim Docno, Docref As String
        Dim dv As DataView
        Dim i, runno As Integer
        Dim runtext As String
        Dim y, d As Integer
        Dim e As Exception
        ' Without add permission the method returns silently, before any connection object is
        ' created.
        If mCanadd = "N" Then Exit Sub
        ' The connection and command classes follow the database type: 0 is OleDb, 1 is SqlClient
        ' and 2 is MySQL. Any other value leaves myConn and myCmd as they were.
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
        SqlAr = ""
        ' An empty grid is rejected before the user is asked to confirm.
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        Try
            With myConn
                ' A connection string cannot be changed while the connection is open, so a
                ' leftover open connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Any existing row in View_billtax for the selected date blocks the whole save, so a
            ' date can only be billed once.
            SqlAr = "Select * From View_billtax Where Days=" & SeekDate(TxtDays.DateTime) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlAr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Leaving here still runs the Finally block, so the connection is closed.
                Exit Sub
            End If
            mySqldr.Close()
            Docref = ""
            Docno = ""
            ' Every later command is enlisted in this transaction, so the counter updates, inserts
            ' and installment stamps are committed together or not at all.
            myTr = myConn.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
            ' Writes the counter to itself so its rows stay locked until commit; another save then
            ' waits here and reads the counter only after this one ends.
            SqlAr = "Update Docno Set Billtaxdocrun=Billtaxdocrun"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlAr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' The loop index is only a count. Values are read from the focused row, and MoveNext
            ' at the end of each pass keeps the focus in step with the index.
            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                runtext = ""
                ' The counter is read again inside the transaction on each pass, so each row sees
                ' the value the previous row wrote.
                SqlAr = "Select * From Docno"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlAr
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' The number is Billtaxdocref followed by RunDigit of the counter plus one;
                    ' for example, a counter of 41 builds the number from 42 and stores 42. If
                    ' Docno has no row, runtext stays empty and the counter is not advanced.
                    runtext = mySqldr.Item("Billtaxdocref") & RunDigit(mySqldr.Item("Billtaxdocrun") + 1)
                    runno = mySqldr.Item("Billtaxdocrun")
                    runno = runno + 1
                    mySqldr.Close()
                    SqlAr = "Update Docno Set  Billtaxdocrun=" & runno & ""
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SqlAr
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                mySqldr.Close()

                ' Parameter names come from the current parameter count, so the collection must be
                ' empty before building a statement, or the numbering would not start at @p0.
                myCmd.Parameters.Clear()
                SqlAr = "INSERT INTO Billtaxhead ( Docno, Days ,Cardtype,Contractno, IDCard, Artitle , Arname, Araddr1, Araddr2, Artel,Artaxid,Arbranchcode, "
                SqlAr = SqlAr + " Taxtype, Taxrate, Totalpay, Totalreduce, Reduceclose, Totalamount, Totaltrade, "
                SqlAr = SqlAr + " Totaltax, Totalall, Usercode, Username, Comments,Billstatus) "
                SqlAr = SqlAr + "  VALUES ( "
                SqlAr = SqlAr + "" & AddParameter(Convert.ToString(runtext)) & ","
                SqlAr = SqlAr + "" & AddParameter(Convert.ToString(CheckDate(TxtDays.DateTime))) & ","
                SqlAr = SqlAr & "" & AddParameter(Convert.ToString(GridView.GetFocusedRowCellValue("Cardtype"))) & ","
                SqlAr = SqlAr & "" & AddParameter(Convert.ToString(GridView.GetFocusedRowCellValue("Contractno"))) & ","
                SqlAr = SqlAr & "" & AddParameter(Convert.ToString(GridView.GetFocusedRowCellValue("IDCard"))) & ","
                SqlAr = SqlAr & "" & AddParameter(Convert.ToString(GridView.GetFocusedRowCellValue("Artitle"))) & ","
                SqlAr = SqlAr & "" & AddParameter(Convert.ToString(GridView.GetFocusedRowCellValue("Arname"))) & ","
                SqlAr = SqlAr & "" & AddParameter(Convert.ToString(GridView.GetFocusedRowCellValue("Araddr1"))) & ","
                SqlAr = SqlAr & "" & AddParameter(Convert.ToString(GridView.GetFocusedRowCellValue("Araddr2"))) & ","
                SqlAr = SqlAr & "" & AddParameter(Convert.ToString(GridView.GetFocusedRowCellValue("Artel"))) & ","
                SqlAr = SqlAr & "" & AddParameter(Convert.ToString(GridView.GetFocusedRowCellValue("Artaxid"))) & ","
                SqlAr = SqlAr & "" & AddParameter(Convert.ToString(GridView.GetFocusedRowCellValue("Arbranchcode"))) & ","
                ' Only the first character of Taxtype is stored.
                SqlAr = SqlAr + "" & AddParameter(Convert.ToString(Mid(GridView.GetFocusedRowCellValue("Taxtype"), 1, 1))) & ","
                ' Numeric cells are passed as they are, without string conversion; AddParameter
                ' turns Nothing into DBNull.
                SqlAr = SqlAr & "" & AddParameter(GridView.GetFocusedRowCellValue("Taxrate")) & ","
                SqlAr = SqlAr & "" & AddParameter(GridView.GetFocusedRowCellValue("Totalpay")) & ","
                SqlAr = SqlAr & "" & AddParameter(GridView.GetFocusedRowCellValue("Totalreduce")) & ","
                SqlAr = SqlAr & "" & AddParameter(GridView.GetFocusedRowCellValue("Reduceclose")) & ","
                SqlAr = SqlAr & "" & AddParameter(GridView.GetFocusedRowCellValue("Totalamount")) & ","
                SqlAr = SqlAr & "" & AddParameter(GridView.GetFocusedRowCellValue("Totaltrade")) & ","
                SqlAr = SqlAr & "" & AddParameter(GridView.GetFocusedRowCellValue("Totaltax")) & ","
                SqlAr = SqlAr & "" & AddParameter(GridView.GetFocusedRowCellValue("Totalall")) & ","
                SqlAr = SqlAr + "" & AddParameter(Convert.ToString(myUserCode)) & ","
                SqlAr = SqlAr + "" & AddParameter(Convert.ToString(myUserName)) & ","
                ' Comments and Billstatus are literals, not parameters, so they add no
                ' placeholders and do not shift the parameter order.
                SqlAr = SqlAr & "'',"
                SqlAr = SqlAr & "'1')"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlAr
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With

                ' The in-memory detail table is filtered to the current contract, with single
                ' quotes doubled for the filter expression, and bound to the detail grid so that
                ' grid shows only this contract's lines.
                dv = New DataView(dsDetail.Tables("Billtaxdetail"), "Contractno= '" & Convert.ToString(GridView.GetFocusedRowCellValue("Contractno")).Replace("'", "''") & "' ", "Contractno", DataViewRowState.CurrentRows)
                GridControlDetail.DataSource = dv
                GridViewDetail.MoveFirst()

                ' Detail rows with a Paymoney of zero are skipped. The test reads row d directly,
                ' while the inserted values come from the focused row, which the MoveNext below
                ' keeps aligned with d.
                For d = 0 To GridViewDetail.RowCount - 1
                    If GridViewDetail.GetRowCellValue(d, GridViewDetail.Columns("Paymoney")) <> 0 Then
                        myCmd.Parameters.Clear()
                        SqlAr = "INSERT INTO Billtaxdetail ( Docno, Paytype, Item, Itemend,Itemquan,Part,Paymoney,Loan_paymoney, "
                        SqlAr = SqlAr + " Interres_paymoney,Vat_paymoney ) Values (" & AddParameter(Convert.ToString(runtext)) & ","
                        ' Only the first two characters of Paytype are stored; the same
                        ' two-character code selects the installment update below.
                        SqlAr = SqlAr & "" & AddParameter(Convert.ToString(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2))) & ","
                        SqlAr = SqlAr & "" & AddParameter(GridViewDetail.GetFocusedRowCellValue("Item")) & ","
                        SqlAr = SqlAr & "" & AddParameter(GridViewDetail.GetFocusedRowCellValue("Itemend")) & ","
                        SqlAr = SqlAr & "" & AddParameter(GridViewDetail.GetFocusedRowCellValue("Itemquan")) & ","
                        SqlAr = SqlAr & "" & AddParameter(Convert.ToString(GridViewDetail.GetFocusedRowCellValue("Part"))) & ","
                        SqlAr = SqlAr & "" & AddParameter(GridViewDetail.GetFocusedRowCellValue("Paymoney")) & ","
                        SqlAr = SqlAr & "" & AddParameter(GridViewDetail.GetFocusedRowCellValue("Loan_paymoney")) & ","
                        SqlAr = SqlAr & "" & AddParameter(GridViewDetail.GetFocusedRowCellValue("Interres_paymoney")) & ","
                        SqlAr = SqlAr & "" & AddParameter(GridViewDetail.GetFocusedRowCellValue("Vat_paymoney")) & ")"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = SqlAr
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                        ' Pay type 01 stamps the new document number on the contract's installment
                        ' items from Item through Itemend inclusive; for example, Item 3 and
                        ' Itemend 5 mark items 3, 4 and 5.
                        If Mid(GridViewDetail.GetRowCellValue(d, GridViewDetail.Columns("Paytype")), 1, 2) = "01" Then
                            ' Cardtype 1 selects the Arcarddetail table; any other value selects
                            ' Arcreditdetail.
                            If GridView.GetFocusedRowCellValue("Cardtype") = "1" Then
                                myCmd.Parameters.Clear()
                                SqlAr = "Update Arcarddetail Set Refdoctax=" & AddParameter(Convert.ToString(runtext)) & " "
                                SqlAr = SqlAr & " Where Contractno=" & AddParameter(Convert.ToString(GridView.GetFocusedRowCellValue("Contractno"))) & " And "
                                SqlAr = SqlAr & "Item Between  " & AddParameter(GridViewDetail.GetFocusedRowCellValue("Item")) & " And " & AddParameter(GridViewDetail.GetFocusedRowCellValue("Itemend")) & " "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = SqlAr
                                    .Connection = myConn
                                    .Transaction = myTr
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With
                            Else
                                myCmd.Parameters.Clear()
                                SqlAr = "Update Arcreditdetail Set Refdoctax=" & AddParameter(Convert.ToString(runtext)) & " "
                                SqlAr = SqlAr & " Where Contractno=" & AddParameter(Convert.ToString(GridView.GetFocusedRowCellValue("Contractno"))) & " And "
                                SqlAr = SqlAr & "Item Between  " & AddParameter(GridViewDetail.GetFocusedRowCellValue("Item")) & " And " & AddParameter(GridViewDetail.GetFocusedRowCellValue("Itemend")) & " "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = SqlAr
                                    .Connection = myConn
                                    .Transaction = myTr
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With
                            End If
                        End If
                    End If
                    GridViewDetail.MoveNext()
                Next
                ' The log call receives the open connection, command and transaction, so the entry
                ' is written through the same transaction as the bill.
                Select Case myDatabasetype
                    Case 0
                        SaveLogAccess(Me.Text, Me.Name, runtext, "A", "", myConn, myCmd, myTr)
                    Case 1
                        SaveLogSQLServer(Me.Text, Me.Name, runtext, "A", "", myConn, myCmd, myTr)
                    Case 2
                        SaveLogMySQL(Me.Text, Me.Name, runtext, "A", "", myConn, myCmd, myTr)
                End Select
                GridView.MoveNext()
            Next
            ' Commit happens only after every grid row is processed, so a failure on any row
            ' discards all bills in this save.
            myTr.Commit()
            myConn.Close()
            ' The form is cleared only when the myClearText setting is Y.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Errors from the rollback itself are swallowed, so the message shown is always the
            ' one for the original error.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            myConn.Close()

        End Try

    End Sub

    Private Function AddParameter(ByVal value As Object) As String
        Dim p As IDbDataParameter = myCmd.CreateParameter()
        p.ParameterName = "@p" & myCmd.Parameters.Count
        ' A Nothing value is stored as DBNull so the column receives a database NULL.
        If value Is Nothing Then value = DBNull.Value
        p.Value = value
        myCmd.Parameters.Add(p)
        If myDatabasetype = 0 Then Return "?"
        Return p.ParameterName
    End Function

End Class
