' Prints or designs the report for one contract card, and loads a contract into the form from a
' seek dialog or when the contract number box is left. PrintData opens the shared connection for
' the configured database type and fills one DataSet with the head, detail and secure rows for the
' contract number in TxtContractno. It then binds that DataSet and the company and user values to
' a report template, and logs the action inside a transaction on the same connection. Both
' handlers pass a non-blank contract number to ShowArcard.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passing "P" previews the report, and any other value opens the designer. The matching
    ''' permission flag being "N" ends the call silently, before any connection is made.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim myDs As DataSet
        Dim myPath As String
        Dim myRptdef As StiReport
        Dim mySqlStr As String
        Dim myTran As OleDbTransaction
        Dim myTran1 As SqlTransaction
        Dim myTran2 As MySqlTransaction
        Dim Ex As Exception

        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        ' myDatabasetype selects the provider: 0 is OleDb, 1 is SQL Server and 2 is MySQL. Every
        ' later Select Case uses the same mapping, so the connection, adapters, commands and
        ' transactions all come from one provider.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        myRptdef = New StiReport
        myPath = myReportPath + "\Rep_arcard.mrt"
        mySqlStr = ""

        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                ' The connection is closed first because its connection string is reassigned just
                ' after this, and the string may only be set while the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySqlStr = "Select * From Arcardhead " + _
                        "Where Contractno=@Contractno "

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySqlStr, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySqlStr, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySqlStr, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", Me.TxtContractno.Text)

            myDs = New DataSet
            ' The table names given to Fill are the names the report template sees once the
            ' DataSet is registered. All three queries share this one DataSet and filter on the
            ' same contract number.
            myAdapter.Fill(myDs, "Arcardhead")

            mySqlStr = "Select * From Arcarddetail " + _
                        "Where Contractno=@Contractno "

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySqlStr, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySqlStr, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySqlStr, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", Me.TxtContractno.Text)
            myAdapter.Fill(myDs, "Arcarddetail")

            mySqlStr = "Select * From Arcardsecure " + _
                        "Where Contractno=@Contractno "


            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySqlStr, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySqlStr, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySqlStr, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", Me.TxtContractno.Text)
            myAdapter.Fill(myDs, "Arcardsecure")

            ' Only preview mode stops on a missing head row. Design mode goes on with possibly
            ' empty tables, so the template can still be edited when no contract matches.
            If mChkprintdata = "P" Then
                If myDs.Tables("Arcardhead").Rows.Count = 0 Then
                    Windows.Forms.Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            myRptdef.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB

            ' The template is loaded and compiled before the variables are assigned, so the values
            ' are set on the compiled report.
            myRptdef.Load(myPath)
            myRptdef.Compile()
            myRptdef("Companyname") = myCompanyName
            myRptdef("Companyaddr") = myCompanyAddr1 + " " + myCompanyAddr2
            myRptdef("Companytel") = myCompanyTel
            myRptdef("Printname") = myUserName
            myRptdef.RegData(myDs)

            If mChkprintdata = "P" Then
                myRptdef.Show()
            Else
                myRptdef.Design()
            End If

            ' The access log is written only after Show or Design returns without an exception.
            ' The action code is "P" for a preview and "S" for the designer.
            Select Case myDatabasetype
                Case 0
                    myCmd = New OleDbCommand
                    ' The log write runs on the open connection through the new command and this
                    ' transaction. If SaveLog throws, Commit is skipped and the error message is
                    ' shown instead.
                    myTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, Me.TxtContractno.Text, "P", "", myConn, myCmd, myTran)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, Me.TxtContractno.Text, "S", "", myConn, myCmd, myTran)
                    End If
                    myTran.Commit()
                Case 1
                    myCmd = New SqlCommand
                    myTran1 = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, Me.TxtContractno.Text, "P", "", myConn, myCmd, myTran1)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, Me.TxtContractno.Text, "S", "", myConn, myCmd, myTran1)
                    End If
                    myTran1.Commit()
                Case 2
                    myCmd = New MySqlCommand
                    myTran2 = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, Me.TxtContractno.Text, "P", "", myConn, myCmd, myTran2)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, Me.TxtContractno.Text, "S", "", myConn, myCmd, myTran2)
                    End If
                    myTran2.Commit()
            End Select
            myConn.Close()
        Catch Ex
            ' Any failure in opening, filling, loading, compiling or logging ends here, and the
            ' provider's message is appended to mErrorMsg.
            MessageBox.Show(mErrorMsg + Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Finally resets the cursor and closes the connection on every path, including the
            ' early exit taken when no head row is found.
            Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCard.Click
        Dim myFrm As Frm_seekarcard
        myFrm = New Frm_seekarcard
        ' The seek form is shown modally at a fixed position and disposed as soon as it closes.
        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog(Me)
        myFrm.Dispose()
        ' The shared value is read after the dialog closes. If it is blank or whitespace, no
        ' contract is loaded, and focus still returns to the contract number box.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowArcard(myFormParameterStrA)
        End If
        Me.TxtContractno.Focus()
    End Sub


    ''' <summary>
    ''' Leaving the box with only whitespace skips the lookup. Otherwise the text is passed to
    ''' ShowArcard untrimmed.
    ''' </summary>
    Private Sub TxtDocno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtContractno.Leave
        If Trim(Me.TxtContractno.Text).Length > 0 Then
            ShowArcard(Me.TxtContractno.Text)
        End If
    End Sub


End Class
