' Prints a contract by reading the contract's header row from Arcardhead or Arcredithead,
' depending on ComboCardtype, then loading a Stimulsoft template, filling its variables from the
' form's fields and showing it. After showing the report, it records a print log entry inside a
' transaction on the same connection. myDatabasetype picks the provider for the connection, the
' query placeholder syntax and the log routine, so all three must stay in step. The seek button
' and leaving the contract number box load a record through ShowArcard or ShowArcredit, and the
' design button opens the designer with the same card type choice.
Partial Public Class Frm_printcontract
    Inherits System.Windows.Forms.Form

    Private Sub PrintData3()
        ' When mCanprint is "N", printing is blocked before any connection is created.
        If mCanprint = "N" Then
            Exit Sub
        End If
        ' Values 0, 1 and 2 select OLE DB, SQL Server and MySQL; any other value leaves myConn as
        ' it was.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mReport As New Stimulsoft.Report.StiReport
        Dim mQuery As String = ""
        Try
            Dim trans As OleDb.OleDbTransaction
            Dim transsql As SqlClient.SqlTransaction
            Dim transmy As MySql.Data.MySqlClient.MySqlTransaction
            Dim dset As DataSet
            Dim dRow As DataRow
            Dim reportfile As String

            Cursor.Current = Cursors.WaitCursor

            With myConn
                'Close connection if opening 
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If ComboCardtype.SelectedIndex = 0 Then
                'default query of contract information
                mQuery = "Select * From Arcardhead "
                ' OLE DB binds parameters by position through "?", so the "@Contractno" name added
                ' below matters only to the SQL Server and MySQL providers.
                mQuery &= " Where Contractno =" & If(myDatabasetype = 0, "?", "@Contractno")
            Else
                'default query of contract information
                mQuery = "Select * From Arcredithead "
                mQuery &= " Where Contractno =" & If(myDatabasetype = 0, "?", "@Contractno")
            End If

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mQuery, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mQuery, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mQuery, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            End Select
            dset = New DataSet
            ' Both tables are filled into a DataTable named "Arcardhead", so the report always
            ' sees the same table name whichever card type is chosen.
            myAdapter.Fill(dset, "Arcardhead")
            ' When no contract matches, a warning is shown and the method exits before the report
            ' is loaded; the Finally block still resets the cursor.
            If dset.Tables("Arcardhead").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            reportfile = myReportPath & "\Rep_contract3.mrt"

            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(reportfile)
            ' The variables below are set on the compiled report, so Load and Compile must run
            ' first.
            mReport.Compile()

            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName

            ' The total and the per-round amount are passed both as Thai words and as English
            ' words, which use the main and sub currency names.
            mReport("Thaibaht1") = ThaiBaht(TxtTotalall.Value)
            mReport("Thaibaht2") = ThaiBaht(TxtPayround.Value)
            mReport("Engbaht1") = EngBaht(TxtTotalall.Value, myMaincurrency, mySubcurrency)
            mReport("Engbaht2") = EngBaht(TxtPayround.Value, myMaincurrency, mySubcurrency)

            mReport("mContractno") = TxtContractno.Text
            mReport("mDays") = TxtDays.Text
            mReport("mFirstpayday") = TxtFirstpayday.DateTime

            mReport("mArtitle") = TxtArtitle.Text
            mReport("mArname") = TxtArname.Text
            mReport("mAraddr1_raw") = TxtAraddr1_raw.Text
            mReport("mAraddr2_raw") = TxtAraddr2_raw.Text
            ' The first party's age is passed as an Int32, while the second party's age further
            ' down is passed as raw text.
            mReport("mArage") = Convert.ToInt32(TxtArage.Value)
            mReport("mCarddes") = TxtCarddes.Text
            mReport("mIDCard") = TxtIDCard.Text

            mReport("mdes1") = Txtdes1.Text
            mReport("mdes2") = Txtdes2.Text
            mReport("mdes3") = Txtdes3.Text
            mReport("mPrice") = TxtPrice.Text
            mReport("mDown") = TxtDown.Text
            mReport("mLoan") = TxtLoan.Text
            mReport("mInteresting") = TxtInteresting.Text
            mReport("mTotalall") = TxtTotalall.Text
            mReport("mPayround") = TxtPayround.Text
            mReport("mPayment") = TxtPayment.Text
            mReport("mPayday") = TxtPayday.Text

            ' Fields ending in 2 describe a second person on the contract and mirror the first
            ' person's set above.
            mReport("mArtitle2") = TxtArtitle2.Text
            mReport("mArname2") = TxtArname2.Text
            mReport("mAraddr1_raw2") = TxtAraddr1_raw2.Text
            mReport("mAraddr2_raw2") = TxtAraddr2_raw2.Text
            mReport("mArage2") = TxtArage2.Text
            mReport("mCarddes2") = TxtCarddes2.Text
            mReport("mIDCard2") = TxtIDCard2.Text

            mReport("mAraddr1") = TxtAraddr1.Text
            mReport("mAraddr2") = TxtAraddr2.Text
            mReport("mCompanyTitle") = TxtCompanyTitle.Text
            mReport("mCompanyname") = TxtCompanyname.Text
            mReport("mCompanyaddr1") = TxtCompanyaddr1.Text
            mReport("mCompanyaddr2") = TxtCompanyaddr2.Text

            ' Registering the DataSet lets the template's data bands bind to the fetched header
            ' row.
            mReport.RegData(dset)
            mReport.Show()

            ' The print is logged with action "P" and the contract number, and each provider
            ' commits its own transaction type.
            Select Case myDatabasetype
                Case 0
                    myCmd = New OleDb.OleDbCommand
                    trans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    SaveLogAccess(Me.Text, Me.Name, TxtContractno.Text, "P", "", myConn, myCmd, trans)
                    trans.Commit()
                Case 1
                    myCmd = New SqlClient.SqlCommand
                    transsql = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    SaveLogSQLServer(Me.Text, Me.Name, TxtContractno.Text, "P", "", myConn, myCmd, transsql)
                    transsql.Commit()
                Case 2
                    myCmd = New MySql.Data.MySqlClient.MySqlCommand
                    transmy = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    SaveLogMySQL(Me.Text, Me.Name, TxtContractno.Text, "P", "", myConn, myCmd, transmy)
                    transmy.Commit()
            End Select
            myConn.Close()
        Catch ex As Exception
            ' An exception raised before Commit means no log entry is committed, and the user sees
            ' mErrorMsg followed by the exception text.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            ' Closing here covers both the error path and the normal path, and closing an already
            ' closed ADO.NET connection is harmless.
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    Private Sub DesignReport()
        ' The designer receives the card type as the text "1" for index 0 and "2" for any other
        ' index.
        Dim fDes As New Frm_printdesigncontract
        fDes.Location = New Point(129, 101)
        If ComboCardtype.SelectedIndex = 0 Then
            fDes.LbCardtype.Text = "1"
        Else
            fDes.LbCardtype.Text = "2"
        End If
        fDes.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' After the modal seek dialog closes, myFormParameterStrA is loaded; an index other than 0 or
    ''' 1 loads nothing and only refocuses the box.
    ''' </summary>
    Private Sub BtnSeekCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCon.Click
        If ComboCardtype.SelectedIndex = 0 Then
            Dim fSeek As New Frm_seekarcard
            fSeek.Location = New Point(129, 101)
            fSeek.ShowDialog(Me)

            ShowArcard(myFormParameterStrA)
        ElseIf ComboCardtype.SelectedIndex = 1 Then
            Dim fSeek As New Frm_seekarcredit
            fSeek.Location = New Point(129, 101)
            fSeek.ShowDialog(Me)

            ShowArcredit(myFormParameterStrA)
        End If
        TxtContractno.Focus()
    End Sub

    Private Sub TxtContractno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContractno.Leave
        ' An empty box is skipped, and unlike the seek button, any index other than 0 loads a
        ' credit contract.
        If TxtContractno.Text.Length > 0 Then
            If ComboCardtype.SelectedIndex = 0 Then
                ShowArcard(TxtContractno.Text)
            Else
                ShowArcredit(TxtContractno.Text)
            End If
        End If
    End Sub
End Class
