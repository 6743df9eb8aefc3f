' Builds a Stimulsoft report for the person whose ID is in TxtIDCard and either previews it or
' opens it in the designer, reading from an OLE DB, SQL Server or MySQL database chosen by
' myDatabasetype. On the tab at index 1 it puts rows from three kinds of contract heads into one
' table. For each contract it works out the amount paid and the balance from that contract's
' installment view. On any other tab it passes the Arhistory rows straight to a report. The form
' fields myConn, myAdapter, myCmd and mySqldr are reused for every query, and one access-log entry
' is written in its own transaction after the report call.
Imports Stimulsoft.Report
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class Frm_arhistory
    Inherits System.Windows.Forms.Form

#Region "Report"
    ''' <summary>
    ''' With mChkprintdata "P" the report is previewed, and any other value opens it in the
    ''' designer. Each mode first checks its own permission flag and returns without a message when
    ''' that flag is "N".
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)

        ' mDs ends up holding the table handed to the report. mDs1 is reloaded as the row source
        ' for each of the three passes.
        Dim mDs, mDs1 As DataSet
        Dim mSQL As String
        ' Loop counters for the advance-card, credit and loan passes, in that order.
        Dim i, j, k As Int32

        ' Only the transaction matching myDatabasetype is started, and only for the log write at
        ' the end.
        Dim mTran As OleDbTransaction
        Dim mSQLTran As SqlTransaction
        Dim mMySqlTran As MySqlTransaction

        If mChkprintdata = "P" Then

            If mCanprint = "N" Then Exit Sub

        Else

            If mCandesign = "N" Then Exit Sub

        End If

        ' myConn is replaced with a new connection of the provider that matches the configured
        ' database. The adapters and commands created below must use that same provider.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim report As New StiReport()
        Dim mPath As String

        ' Default layout path. Each branch below sets the path of the layout it actually loads.
        mPath = myReportPath & "\Rep_arhistory.mrt"
        mSQL = ""

        Try

            ' Every exit after this point, including the early Exit Sub calls, goes through
            ' Finally, which restores the cursor and closes the connection.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' The connection is closed first because a connection string cannot be changed
                ' while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Index 1 builds the combined contract report. Every other index prints the Arhistory
            ' rows.
            If TabControl.SelectedIndex = 1 Then

                ' With no ID there is nothing to look up. Finally still resets the cursor and
                ' closes myConn.
                If TxtIDCard.Text = "" Then Exit Sub

                ' The Contractno and Loan aliases add extra columns to the filled table, so it
                ' already has Cardtype and the six pay and remain columns that the code below
                ' writes to. Each alias column takes the data type of its source column.
                mSQL = "Select Arcardhead.*,Contractno As Cardtype,Loan As Loanpay, Loan As Interrespay, Loan As Taxpay,"
                mSQL = mSQL & " Loan As Loanremain, Loan As Interresremain, Loan As Taxremain "
                mSQL = mSQL & " From Arcardhead  Where IDCard = @IDCard Order by  Contractno "

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                ' TxtIDCard.Text is bound as a parameter value rather than joined into the SQL
                ' text.
                myAdapter.SelectCommand.Parameters.AddWithValue("@IDCard", TxtIDCard.Text)

                ' The same query fills two data sets: mDs keeps the schema with the alias columns,
                ' and mDs1 keeps the source rows the loop reads.
                mDs = New DataSet
                myAdapter.Fill(mDs, "Arcardhead")

                mDs1 = New DataSet
                myAdapter.Fill(mDs1, "Arcardhead")

                ' Clear removes the rows but keeps the columns, so each head row can be rebuilt
                ' with computed totals and added again.
                mDs.Clear()
                For i = 0 To mDs1.Tables("Arcardhead").Rows.Count - 1

                    Dim myrow As DataRow
                    ' New rows are made from mDs's table so that they carry the alias columns too.
                    myrow = mDs.Tables("Arcardhead").NewRow()

                    ' Rows from Arcardhead, Arcredithead and Loancardhead all go into this one
                    ' table and are told apart by Cardtype "1", "2" and "3".
                    myrow("Cardtype") = "1"       'บัตรแอดวานซ์
                    myrow("IDCard") = mDs1.Tables("Arcardhead").Rows(i).Item("IDCard")
                    myrow("Artitle") = mDs1.Tables("Arcardhead").Rows(i).Item("Artitle")
                    myrow("Arname") = mDs1.Tables("Arcardhead").Rows(i).Item("Arname")
                    myrow("Days") = mDs1.Tables("Arcardhead").Rows(i).Item("Days")
                    myrow("Contractno") = mDs1.Tables("Arcardhead").Rows(i).Item("Contractno")
                    myrow("Cardstatus") = mDs1.Tables("Arcardhead").Rows(i).Item("Cardstatus")

                    myrow("Loan") = mDs1.Tables("Arcardhead").Rows(i).Item("Loan")
                    myrow("Interesting") = mDs1.Tables("Arcardhead").Rows(i).Item("Interesting")
                    myrow("Vat") = mDs1.Tables("Arcardhead").Rows(i).Item("Vat")

                    'Paid
                    mSQL = "Select  Count(Contractno) As Contractnos "
                    mSQL = mSQL & " From View_arcard "
                    mSQL = mSQL & " Where  Contractno = @Contractno "
                    mSQL = mSQL & " And Status ='Y' "
                    mSQL = mSQL & " Group by Contractno "

                    ' Counts the installments of this contract with Status 'Y'. Grouping by
                    ' contract gives one row, or no row when nothing is paid.
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", mDs1.Tables("Arcardhead").Rows(i).Item("Contractno"))
                        mySqldr = .ExecuteReader
                    End With

                    ' Read runs before HasRows is tested. When there are no paid installments, the
                    ' Else branch sets all three paid amounts to 0.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then

                        If IsDBNull(mySqldr.Item("Contractnos")) = False Then

                            ' Paid amounts come from multiplying a fixed per-installment amount on
                            ' the head by the paid count. For example, Loan_pay 500 with 3 paid
                            ' rows gives Loanpay 1500, and interest and VAT work the same way.
                            myrow("Loanpay") = mDs1.Tables("Arcardhead").Rows(i).Item("Loan_pay") * mySqldr.Item("Contractnos")
                            myrow("Interrespay") = mDs1.Tables("Arcardhead").Rows(i).Item("Interres_pay") * mySqldr.Item("Contractnos")
                            myrow("Taxpay") = mDs1.Tables("Arcardhead").Rows(i).Item("Vat_pay") * mySqldr.Item("Contractnos")
                        Else

                            myrow("Loanpay") = 0
                            myrow("Interrespay") = 0
                            myrow("Taxpay") = 0

                        End If

                    Else

                        myrow("Loanpay") = 0
                        myrow("Interrespay") = 0
                        myrow("Taxpay") = 0

                    End If

                    ' The reader is closed before myCmd runs the next query on the same
                    ' connection, because a connection cannot start a new command while a reader
                    ' is still open on it.
                    mySqldr.Close()

                    'remain
                    mSQL = "Select  * From View_arcard "
                    ' Selects the unpaid rows of the contract sorted by Item. The single Read
                    ' below takes only the first one, the lowest-numbered unpaid installment.
                    mSQL = mSQL & " Where  Contractno = @Contractno "
                    mSQL = mSQL & " And Status ='N' "
                    mSQL = mSQL & " Order by Item "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", mDs1.Tables("Arcardhead").Rows(i).Item("Contractno"))
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The remaining figure on that installment plus that installment's own
                        ' payment gives the balance before it. For example, Loan_remain 800 and
                        ' Loan_pay 200 give Loanremain 1000. When no installment is unpaid, all
                        ' three remains are 0.
                        myrow("Loanremain") = mySqldr.Item("Loan_remain") + mySqldr.Item("Loan_pay")
                        myrow("Interresremain") = mySqldr.Item("Interres_remain") + mySqldr.Item("Interres_pay")
                        myrow("Taxremain") = mySqldr.Item("Tax_remain") + mySqldr.Item("Vat_pay")

                    Else
                        myrow("Loanremain") = 0
                        myrow("Interresremain") = 0
                        myrow("Taxremain") = 0

                    End If
                    mySqldr.Close()


                    ' The row is added only after both lookups have filled it.
                    mDs.Tables("Arcardhead").Rows.Add(myrow)

                Next

                'บันทึก Arcredithead
                mSQL = "Select * From Arcredithead  Where IDCard = @IDCard Order by  Contractno "

                ' Reads the credit heads for the same ID. Their rows are appended to mDs's
                ' Arcardhead table, so every column written to them must exist in that schema.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@IDCard", TxtIDCard.Text)

                ' mDs1 now holds Arcredithead, replacing the advance-card rows as the loop source.
                mDs1 = New DataSet
                myAdapter.Fill(mDs1, "Arcredithead")

                For j = 0 To mDs1.Tables("Arcredithead").Rows.Count - 1

                    Dim myrow As DataRow
                    myrow = mDs.Tables("Arcardhead").NewRow()

                    myrow("Cardtype") = "2"
                    myrow("IDCard") = mDs1.Tables("Arcredithead").Rows(j).Item("IDCard")
                    myrow("Artitle") = mDs1.Tables("Arcredithead").Rows(j).Item("Artitle")
                    myrow("Arname") = mDs1.Tables("Arcredithead").Rows(j).Item("Arname")
                    myrow("Days") = mDs1.Tables("Arcredithead").Rows(j).Item("Days")
                    myrow("Contractno") = mDs1.Tables("Arcredithead").Rows(j).Item("Contractno")
                    myrow("Cardstatus") = mDs1.Tables("Arcredithead").Rows(j).Item("Cardstatus")

                    myrow("Loan") = mDs1.Tables("Arcredithead").Rows(j).Item("Loan")
                    myrow("Interesting") = mDs1.Tables("Arcredithead").Rows(j).Item("Interesting")
                    myrow("Vat") = mDs1.Tables("Arcredithead").Rows(j).Item("Vat")

                    'Paid
                    mSQL = "Select  Sum(Loanpay) As Loanpays,Sum(Interrespay) As Interrespays,Sum(Taxpay) As Taxpays "
                    ' Unlike advance cards, credit payments are summed from the paid rows of
                    ' View_arcredit instead of multiplying a count by a fixed amount.
                    mSQL = mSQL & " From View_arcredit "
                    mSQL = mSQL & " Where  Contractno = @Contractno "
                    mSQL = mSQL & " And Status ='Y' "
                    mSQL = mSQL & " Group by Contractno "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", mDs1.Tables("Arcredithead").Rows(j).Item("Contractno"))
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then

                        ' Each Sum is NULL when every value it covers is NULL, so each one is
                        ' checked on its own and defaults to 0.
                        If IsDBNull(mySqldr.Item("Loanpays")) = False Then
                            myrow("Loanpay") = mySqldr.Item("Loanpays")
                        Else
                            myrow("Loanpay") = 0
                        End If

                        If IsDBNull(mySqldr.Item("Interrespays")) = False Then
                            myrow("Interrespay") = mySqldr.Item("Interrespays")
                        Else
                            myrow("Interrespay") = 0
                        End If

                        If IsDBNull(mySqldr.Item("Taxpays")) = False Then
                            myrow("Taxpay") = mySqldr.Item("Taxpays")
                        Else
                            myrow("Taxpay") = 0
                        End If

                    Else

                        myrow("Loanpay") = 0
                        myrow("Interrespay") = 0
                        myrow("Taxpay") = 0

                    End If
                    mySqldr.Close()

                    'remain
                    mSQL = "Select  * From View_arcredit "
                    ' Takes the lowest-numbered unpaid credit installment, the same choice made
                    ' for advance cards.
                    mSQL = mSQL & " Where  Contractno = @Contractno "
                    mSQL = mSQL & " And Status ='N' "
                    mSQL = mSQL & " Order by Item ASC "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", mDs1.Tables("Arcredithead").Rows(j).Item("Contractno"))
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' Uses the same rule as advance cards: the remaining amount on the first
                        ' unpaid installment plus that installment's payment, with the credit
                        ' view's column names.
                        myrow("Loanremain") = mySqldr.Item("Loanremain") + mySqldr.Item("Loanpay")
                        myrow("Interresremain") = mySqldr.Item("Interresremain") + mySqldr.Item("Interrespay")
                        myrow("Taxremain") = mySqldr.Item("Taxremain") + mySqldr.Item("Taxpay")

                    Else
                        myrow("Loanremain") = 0
                        myrow("Interresremain") = 0
                        myrow("Taxremain") = 0

                    End If
                    mySqldr.Close()

                    mDs.Tables("Arcardhead").Rows.Add(myrow)

                Next

                'บันทึก Loancardhead
                mSQL = "Select * From Loancardhead  Where IDCard = @IDCard Order by  Contractno "

                ' Reads the loan heads for the same ID, which are also appended to the shared
                ' Arcardhead table.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@IDCard", TxtIDCard.Text)

                mDs1 = New DataSet
                myAdapter.Fill(mDs1, "Loancardhead")

                For k = 0 To mDs1.Tables("Loancardhead").Rows.Count - 1


                    Dim myrow As DataRow
                    myrow = mDs.Tables("Arcardhead").NewRow()

                    myrow("Cardtype") = "3"
                    myrow("IDCard") = mDs1.Tables("Loancardhead").Rows(k).Item("IDCard")
                    myrow("Artitle") = mDs1.Tables("Loancardhead").Rows(k).Item("Artitle")
                    myrow("Arname") = mDs1.Tables("Loancardhead").Rows(k).Item("Arname")
                    myrow("Days") = mDs1.Tables("Loancardhead").Rows(k).Item("Days")
                    myrow("Contractno") = mDs1.Tables("Loancardhead").Rows(k).Item("Contractno")
                    myrow("Cardstatus") = mDs1.Tables("Loancardhead").Rows(k).Item("Cardstatus")

                    myrow("Loan") = mDs1.Tables("Loancardhead").Rows(k).Item("Loan")

                    ' The loan queries give no tax figures, so the three tax columns are set to 0.
                    myrow("Vat") = 0
                    myrow("Taxpay") = 0
                    myrow("Taxremain") = 0

                    'Paid
                    mSQL = "Select  Sum(Interest) As Interests, Sum(Loan_pay) As Loan_pays, Sum(Interest_pay) As Interest_pays "
                    ' Sums every row of View_loancard for the contract, with no Status filter.
                    ' Interesting therefore holds the total of the view's Interest column, not a
                    ' value from the head.
                    mSQL = mSQL & " From View_loancard "
                    mSQL = mSQL & " Where  Contractno = @Contractno "
                    mSQL = mSQL & " Group by Contractno "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", mDs1.Tables("Loancardhead").Rows(k).Item("Contractno"))
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then

                        If IsDBNull(mySqldr.Item("Interests")) = False Then
                            myrow("Interesting") = mySqldr.Item("Interests")
                        Else
                            myrow("Interesting") = 0
                        End If

                        If IsDBNull(mySqldr.Item("Loan_pays")) = False Then
                            myrow("Loanpay") = mySqldr.Item("Loan_pays")
                        Else
                            myrow("Loanpay") = 0
                        End If

                        If IsDBNull(mySqldr.Item("Interest_pays")) = False Then
                            myrow("Interrespay") = mySqldr.Item("Interest_pays")
                        Else
                            myrow("Interrespay") = 0
                        End If


                    Else

                        myrow("Interesting") = 0
                        myrow("Loanpay") = 0
                        myrow("Interrespay") = 0

                    End If
                    mySqldr.Close()

                    'remain
                    mSQL = "Select  * From View_loancard "
                    ' Sorting by Item in descending order makes the single Read pick the
                    ' highest-numbered row, whose Loan_remain and Interest_remain become the
                    ' balances.
                    mSQL = mSQL & " Where  Contractno = @Contractno "
                    mSQL = mSQL & " Order by Item DESC "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", mDs1.Tables("Loancardhead").Rows(k).Item("Contractno"))
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        myrow("Loanremain") = mySqldr.Item("Loan_remain")
                        myrow("Interresremain") = mySqldr.Item("Interest_remain")
                    Else
                        ' When the view has no rows, the whole loan counts as outstanding and the
                        ' interest is Loan times Interestrate divided by 100. For example, Loan
                        ' 10000 at rate 1.5 gives Interresremain 150.
                        myrow("Loanremain") = mDs1.Tables("Loancardhead").Rows(k).Item("Loan")
                        myrow("Interresremain") = (mDs1.Tables("Loancardhead").Rows(k).Item("Loan") * mDs1.Tables("Loancardhead").Rows(k).Item("Interestrate")) / 100
                    End If
                    mySqldr.Close()

                    mDs.Tables("Arcardhead").Rows.Add(myrow)

                Next

                ' An empty result stops only a print. The designer still opens when there are no
                ' rows.
                If mChkprintdata = "P" Then
                    If mDs.Tables("Arcardhead").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mPath = myReportPath & "\Rep_arhistorycard.mrt"

                'Report
                report.ScriptLanguage = StiReportLanguageType.VB
                ' The layout is loaded and compiled, then the company and user names are set as
                ' report values and mDs is registered as the report's data.
                report.Load(mPath)
                report.Compile()
                report("Companyname") = (myCompanyName)
                report("Printname") = (myUserName)
                report.RegData(mDs)

                If mChkprintdata = "P" Then
                    report.Show()
                Else
                    report.Design()
                End If

            Else

                ' Arhistory rows for the ID go to the report as they are, with no computed
                ' columns.
                mSQL = "Select * From Arhistory Where IDCard = @IDCard "

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@IDCard", TxtIDCard.Text)

                mDs = New DataSet
                myAdapter.Fill(mDs, "Arhistory")

                If mChkprintdata = "P" Then
                    If mDs.Tables("Arhistory").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mPath = myReportPath & "\Rep_arhistory.mrt"

                'Report
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mPath)
                report.Compile()
                report("Companyname") = (myCompanyName)
                report("Printname") = (myUserName)
                report.RegData(mDs)

                If mChkprintdata = "P" Then
                    report.Show()
                Else
                    report.Design()
                End If

            End If

            ' The log is written only after the report call has returned without error. myCmd is
            ' replaced by a command of the matching provider and passed to the logging routine
            ' together with the new transaction. "P" is logged for a print and "S" for the
            ' designer path.
            Select Case myDatabasetype
                Case 0
                    myCmd = New OleDbCommand
                    mTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        'บันทึก Log
                        SaveLogAccess(Me.Text, Me.Name, TxtIDCard.Text, "P", "", myConn, myCmd, mTran)
                    Else
                        'บันทึก Log
                        SaveLogAccess(Me.Text, Me.Name, TxtIDCard.Text, "S", "", myConn, myCmd, mTran)
                    End If
                    ' Commit makes the log entry permanent. If the logging call throws, control
                    ' goes to Catch and nothing is committed.
                    mTran.Commit()
                Case 1
                    myCmd = New SqlCommand
                    mSQLTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

                    If mChkprintdata = "P" Then
                        'บันทึก Log
                        SaveLogSQLServer(Me.Text, Me.Name, TxtIDCard.Text, "P", "", myConn, myCmd, mSQLTran)
                    Else
                        'บันทึก Log
                        SaveLogSQLServer(Me.Text, Me.Name, TxtIDCard.Text, "S", "", myConn, myCmd, mSQLTran)
                    End If
                    mSQLTran.Commit()

                Case 2
                    myCmd = New MySqlCommand
                    mMySqlTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

                    If mChkprintdata = "P" Then
                        'บันทึก Log
                        SaveLogMySQL(Me.Text, Me.Name, TxtIDCard.Text, "P", "", myConn, myCmd, mMySqlTran)
                    Else
                        'บันทึก Log
                        SaveLogMySQL(Me.Text, Me.Name, TxtIDCard.Text, "S", "", myConn, myCmd, mMySqlTran)
                    End If
                    mMySqlTran.Commit()

            End Select

            myConn.Close()

        Catch ex As Exception
            ' Any database, report or logging error is shown to the user after mErrorMsg and is
            ' not rethrown.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            ' Closes myConn on every path, including the early exits and after errors.
            myConn.Close()
        End Try

    End Sub
#End Region


End Class
