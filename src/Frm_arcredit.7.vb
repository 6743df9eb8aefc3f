' Prints or designs the credit contract report. PrintData checks the permission flag for the
' requested mode, opens a connection of the configured database type and fills one DataSet with
' four tables, each filtered by the contract number typed on the form. It then passes the DataSet
' and company details to a Stimulsoft report and writes an access log entry inside a transaction.
' AddContractnoParameter binds the contract number to every query. The seek button and leaving the
' contract box both load a contract through ShowArcredit.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_arcredit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A mode of "P" previews the report; any other value opens the report designer and is logged
    ''' as "S".
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' Only the flag for the requested mode is checked. For example, mode "P" with mCandesign
        ' "N" still prints when mCanprint allows it.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        ' 0 means OleDb, 1 SQL Server and 2 MySQL; the later Select Case blocks use the same
        ' mapping to pick matching adapter, command and transaction types.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim myDs As DataSet
        Dim mySQL As String
        Dim report As New Stimulsoft.Report.StiReport
        Dim mReportFilein As String
        Dim myMemoTrans As OleDbTransaction
        Dim mySQLTrans As SqlTransaction
        Dim myMySQLTrans As MySqlTransaction
        Dim ex As Exception

        mReportFilein = myReportPath & "\Rep_arcredit.mrt"
        mySQL = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' ADO.NET refuses a ConnectionString change on an open connection, so any open
                ' connection is closed first.
                If myConn.State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySQL = "Select * From Arcredithead Where Contractno=@Contractno "

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = AddContractnoParameter(New OleDbCommand(mySQL, myConn))
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = AddContractnoParameter(New SqlClient.SqlCommand(mySQL, myConn))
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = AddContractnoParameter(New MySqlCommand(mySQL, myConn))
            End Select
            ' All four tables share this DataSet under fixed names, and RegData later exposes them
            ' to the report under those names.
            myDs = New DataSet
            ' A new adapter and command are built for each table because each query text differs;
            ' every command gets its own @Contractno parameter.
            myAdapter.Fill(myDs, "Arcredithead")

            mySQL = "Select * From Arcreditdetail Where Contractno=@Contractno "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = AddContractnoParameter(New OleDbCommand(mySQL, myConn))
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = AddContractnoParameter(New SqlClient.SqlCommand(mySQL, myConn))
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = AddContractnoParameter(New MySqlCommand(mySQL, myConn))
            End Select
            myAdapter.Fill(myDs, "Arcreditdetail")

            mySQL = "Select * From Arcreditsecure Where Contractno=@Contractno "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = AddContractnoParameter(New OleDbCommand(mySQL, myConn))
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = AddContractnoParameter(New SqlClient.SqlCommand(mySQL, myConn))
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = AddContractnoParameter(New MySqlCommand(mySQL, myConn))
            End Select
            myAdapter.Fill(myDs, "Arcreditsecure")

            mySQL = "Select * From Arcreditinterest Where Contractno=@Contractno "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = AddContractnoParameter(New OleDbCommand(mySQL, myConn))
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = AddContractnoParameter(New SqlClient.SqlCommand(mySQL, myConn))
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = AddContractnoParameter(New MySqlCommand(mySQL, myConn))
            End Select
            myAdapter.Fill(myDs, "Arcreditinterest")

            ' The empty-header check applies only to printing, so the designer still opens when no
            ' contract matches.
            If mChkprintdata = "P" Then
                If myDs.Tables("Arcredithead").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' The early exit still runs Finally, which resets the cursor and closes the
                    ' connection again.
                    myConn.Close()
                    Exit Sub
                End If
            End If


            report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            ' The layout is loaded and compiled before values are assigned, because Item sets
            ' variables on the compiled report.
            report.Load(mReportFilein)
            report.Compile()
            report.Item("Companyname") = myCompanyName
            report.Item("Companyaddr") = myCompanyAddr1 & " " & myCompanyAddr2
            report.Item("Companytel") = myCompanyTel
            report.Item("Printname") = myUserName
            report.RegData(myDs)

            If mChkprintdata = "P" Then
                report.Show()
            Else
                report.Design()
            End If


            ' The log is written only after the report window has been shown. A failure before
            ' this point leaves no log entry.
            Select Case myDatabasetype
                Case 0
                    myCmd = New OleDbCommand
                    myMemoTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        ' The last three arguments tie the log write to this connection, command
                        ' and transaction, and Commit makes the entry permanent.
                        SaveLogAccess(Text, Name, Me.TxtContractno.Text, "P", "", myConn, myCmd, myMemoTrans)
                    Else
                        SaveLogAccess(Text, Name, Me.TxtContractno.Text, "S", "", myConn, myCmd, myMemoTrans)
                    End If
                    myMemoTrans.Commit()
                Case 1
                    myCmd = New SqlClient.SqlCommand
                    mySQLTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Text, Name, Me.TxtContractno.Text, "P", "", myConn, myCmd, mySQLTrans)
                    Else
                        SaveLogSQLServer(Text, Name, Me.TxtContractno.Text, "S", "", myConn, myCmd, mySQLTrans)
                    End If
                    mySQLTrans.Commit()
                Case 2
                    myCmd = New MySqlCommand
                    myMySQLTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Text, Name, Me.TxtContractno.Text, "P", "", myConn, myCmd, myMySQLTrans)
                    Else
                        SaveLogMySQL(Text, Name, Me.TxtContractno.Text, "S", "", myConn, myCmd, myMySQLTrans)
                    End If
                    myMySQLTrans.Commit()
            End Select
            myConn.Close()
        Catch ex
            ' Any error from connecting, filling, loading the report or logging ends up here, and
            ' the provider message is appended to mErrorMsg.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            ' This runs on every path, so the shared connection is never left open after the
            ' method returns.
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' CreateParameter returns the provider's own parameter type, so one helper serves OleDb,
    ''' SqlClient and MySQL commands. The same command is returned, which allows assignment inside a
    ''' single expression.
    ''' </summary>
    Private Function AddContractnoParameter(ByVal myCommand As System.Data.Common.DbCommand) As System.Data.Common.DbCommand
        Dim myParameter As System.Data.Common.DbParameter = myCommand.CreateParameter()
        myParameter.ParameterName = "@Contractno"
        ' The text box value is read each time the helper is called, untrimmed, so all four
        ' queries use the same contract number.
        myParameter.Value = Me.TxtContractno.Text
        myCommand.Parameters.Add(myParameter)
        Return myCommand
    End Function
    ''' <summary>
    ''' The seek dialog reports its choice through the shared myFormParameterStrA. A blank or
    ''' whitespace-only value leaves the form unchanged.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCard.Click
        Dim FrmSeekdata As New Frm_seekarcredit
        FrmSeekdata.Location = New Point(129, 101)
        FrmSeekdata.ShowDialog(Me)
        ' Dispose runs after ShowDialog returns, because a modal form stays allocated after it
        ' closes.
        FrmSeekdata.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowArcredit(myFormParameterStrA)
        End If
        Me.TxtContractno.Focus()
    End Sub
    Private Sub TxtDocno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtContractno.Leave
        ' Whitespace-only input is skipped, but nonblank text is passed untrimmed. For example, "
        ' A1 " loads with its spaces kept.
        If Trim(TxtContractno.Text).Length > 0 Then
            ShowArcredit(TxtContractno.Text)
        End If
    End Sub
End Class
