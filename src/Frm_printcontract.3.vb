' Prints a hire-purchase style contract report for the contract number typed on the form, using
' one of two report templates. PrintData1 and PrintData2 follow the same path. Each checks the
' print flag and builds a connection for the configured provider. It then queries one header table
' chosen by ComboCardtype and stops with a warning when no row matches. Otherwise it loads and
' compiles the template, copies form control values into report variables, binds the dataset,
' shows the report and writes a print log entry. The routines share the myConn, myAdapter and
' myCmd variables and rebuild each of them on every call.
Imports Stimulsoft.Report
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

Partial Public Class Frm_printcontract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the contract report from Rep_contract1.mrt. The report's row data comes from the
    ''' database, and its variables come from the form's current control values.
    ''' </summary>
    Private Sub PrintData1()
        ' A flag value of "N" ends the routine silently, with no message and no database access.
        If mCanprint = "N" Then
            Exit Sub
        End If

        ' The codes 0, 1 and 2 map to OleDb, SQL Server and MySQL, and later Select blocks use the
        ' same mapping. Any other value creates no new connection, so myConn keeps whatever it
        ' held before.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection

        End Select

        Dim mCount As Integer
        Dim dd As New Stimulsoft.Report.StiReport
        Dim strcmd As String = ""
        Dim oLogTransactionOLEDB As System.Data.OleDb.OleDbTransaction
        Dim oLogTransactionSQLServer As System.Data.SqlClient.SqlTransaction
        Dim oLogTransactionMySQL As MySql.Data.MySqlClient.MySqlTransaction

        Dim mRow As DataRow

        Dim mCount2 As Integer
        Dim mLen_decimal As Integer

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' The connection is closed first so that ConnectionString can be reassigned,
                ' because ADO.NET connections do not allow it to change while open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Index 0 reads Arcardhead and any other index reads Arcredithead. Both queries filter
            ' on the same contract number parameter.
            If ComboCardtype.SelectedIndex = 0 Then
                strcmd = "Select * From Arcardhead "
                strcmd = strcmd & " Where Contractno = @Contractno"
            Else
                strcmd = "Select * From Arcredithead "
                strcmd = strcmd & " Where Contractno = @Contractno"
            End If

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    ' OleDb binds parameters by position with "?" markers, so the named marker is
                    ' replaced. The parameter name added below only serves as a label.
                    Dim mOleDbSelect As New OleDbCommand(strcmd.Replace("@Contractno", "?"), myConn)
                    mOleDbSelect.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    myAdapter.SelectCommand = mOleDbSelect
                Case 1
                    myAdapter = New SQLClient.SQLDataAdapter
                    Dim mSqlSelect As New SQLClient.SQLCommand(strcmd, myConn)
                    mSqlSelect.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    myAdapter.SelectCommand = mSqlSelect
                Case 2
                    myAdapter = New MySqlDataAdapter
                    Dim mMySqlSelect As New MySqlCommand(strcmd, myConn)
                    mMySqlSelect.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    myAdapter.SelectCommand = mMySqlSelect
            End Select

            Dim mySelectDataSet As New DataSet
            ' The table is always named "Arcardhead", even when rows come from Arcredithead. The
            ' empty check below and the report template both use that single name.
            myAdapter.Fill(mySelectDataSet, "Arcardhead")

            ' When no contract matches, the routine warns, closes and exits. The Finally block
            ' still runs afterwards and restores the cursor.
            If mySelectDataSet.Tables("Arcardhead").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            Dim Filename As String = myReportPath & "\Rep_contract1.mrt"

            ' Compile has to come before the assignments below, which set the compiled report's
            ' variables by name through the report indexer.
            dd.ScriptLanguage = StiReportLanguageType.VB
            dd.Load(Filename)
            dd.Compile()


            dd("Companyname") = myCompanyName
            dd("Printname") = myUserName
            ' The total and the per-round amount each go to ThaiBaht as the numeric Value. They
            ' also go to EngBaht as a string, together with the main and sub currency names.
            dd("Thaibaht1") = ThaiBaht(TxtTotalall.Value)
            dd("Thaibaht2") = ThaiBaht(TxtPayround.Value)

            dd("Engbaht1") = EngBaht(CStr(TxtTotalall.Value), myMaincurrency, mySubcurrency)
            dd("Engbaht2") = EngBaht(CStr(TxtPayround.Value), myMaincurrency, mySubcurrency)

            dd("mContractno") = TxtContractno.Text
            ' These two dates are passed as DateTime values, not as display text.
            dd("mDays") = TxtDays.DateTime
            dd("mFirstpayday") = TxtFirstpayday.DateTime
            dd("mArtitle") = TxtArtitle.Text
            dd("mArname") = TxtArname.Text
            dd("mAraddr1_raw") = TxtAraddr1_raw.Text
            dd("mAraddr2_raw") = TxtAraddr2_raw.Text
            ' Only PrintData1 converts the first party's age to an Int32. PrintData2 passes the
            ' raw text instead.
            dd("mArage") = Convert.ToInt32(TxtArage.Value)
            dd("mCarddes") = TxtCarddes.Text
            dd("mIDCard") = TxtIDCard.Text
            dd("mdes1") = Txtdes1.Text
            dd("mdes2") = Txtdes2.Text
            dd("mdes3") = Txtdes3.Text
            dd("mPrice") = TxtPrice.Text
            dd("mDown") = TxtDown.Text
            dd("mLoan") = TxtLoan.Text
            dd("mInteresting") = TxtInteresting.Text
            dd("mTotalall") = TxtTotalall.Text
            dd("mPayround") = TxtPayround.Text
            dd("mPayment") = TxtPayment.Text
            dd("mPayday") = TxtPayday.Text

            ' Fields ending in 2 fill a second set of party variables that has the same layout as
            ' the first set.
            dd("mArtitle2") = TxtArtitle2.Text
            dd("mArname2") = TxtArname2.Text
            dd("mAraddr1_raw2") = TxtAraddr1_raw2.Text
            dd("mAraddr2_raw2") = TxtAraddr2_raw2.Text
            dd("mArage2") = TxtArage2.Text
            dd("mCarddes2") = TxtCarddes2.Text
            dd("mIDCard2") = TxtIDCard2.Text

            dd("mAraddr1") = TxtAraddr1.Text
            dd("mAraddr2") = TxtAraddr2.Text

            dd("mCompanyTitle") = TxtCompanyTitle.Text
            dd("mCompanyname") = TxtCompanyname.Text
            dd("mCompanyaddr1") = TxtCompanyaddr1.Text
            dd("mCompanyaddr2") = TxtCompanyaddr2.Text

            ' Registering the dataset lets the template's data bands bind to the Arcardhead table
            ' filled above.
            dd.RegData(mySelectDataSet)
            dd.Show()

            ' The print log is written after Show, in its own ReadCommitted transaction on the
            ' same open connection. It uses action code "P" and an empty last argument. Each
            ' provider needs its matching log helper and command type.
            Select Case myDatabasetype
                Case 0
                    myCmd = New OleDbCommand
                    oLogTransactionOLEDB = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    SaveLogAccess(Me.Text, Me.Name, TxtContractno.Text, "P", "", myConn, myCmd, oLogTransactionOLEDB)
                    oLogTransactionOLEDB.Commit()
                Case 1
                    myCmd = New SqlClient.SqlCommand
                    oLogTransactionSQLServer = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    SaveLogSQLServer(Me.Text, Me.Name, TxtContractno.Text, "P", "", myConn, myCmd, oLogTransactionSQLServer)
                    oLogTransactionSQLServer.Commit()
                Case 2
                    myCmd = New MySqlCommand
                    oLogTransactionMySQL = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    SaveLogMySQL(Me.Text, Me.Name, TxtContractno.Text, "P", "", myConn, myCmd, oLogTransactionMySQL)
                    oLogTransactionMySQL.Commit()
            End Select
            ' Closing here and again in Finally is harmless, because Close on an already closed
            ' ADO.NET connection does nothing.
            myConn.Close()
        Catch ex As Exception
            ' Any failure, from connecting through loading the template to logging, is shown as
            ' mErrorMsg followed by the exception text and is not rethrown. If the failure happens
            ' before Commit, no log entry is committed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' This runs on every path, including the no-rows exit, so the wait cursor never stays
            ' on screen.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' The second print button produces the report from the Rep_contract2.mrt template.
    ''' </summary>
    Private Sub ToolStripPrint2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint2.Click
        PrintData2()
    End Sub
    ''' <summary>
    ''' Follows the same steps as PrintData1. The differences are the template file and the age,
    ''' which is passed as text.
    ''' </summary>
    Private Sub PrintData2()
        If mCanprint = "N" Then
            Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection

        End Select

        Dim mCount As Integer
        Dim dd As New Stimulsoft.Report.StiReport
        Dim strcmd As String = ""
        Dim oLogTransactionOLEDB As System.Data.OleDb.OleDbTransaction
        Dim oLogTransactionSQLServer As System.Data.SqlClient.SqlTransaction
        Dim oLogTransactionMySQL As MySql.Data.MySqlClient.MySqlTransaction

        Dim mRow As DataRow

        Dim mCount2 As Integer
        Dim mLen_decimal As Integer

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The table choice works as in PrintData1: index 0 reads Arcardhead and any other
            ' index reads Arcredithead.
            If ComboCardtype.SelectedIndex = 0 Then
                strcmd = "Select * From Arcardhead "
                strcmd = strcmd & " Where Contractno = @Contractno"
            Else
                strcmd = "Select * From Arcredithead "
                strcmd = strcmd & " Where Contractno = @Contractno"
            End If

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    ' The named marker is again swapped for "?" because OleDb matches parameters
                    ' by position.
                    Dim mOleDbSelect As New OleDbCommand(strcmd.Replace("@Contractno", "?"), myConn)
                    mOleDbSelect.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    myAdapter.SelectCommand = mOleDbSelect
                Case 1
                    myAdapter = New SQLClient.SQLDataAdapter
                    Dim mSqlSelect As New SQLClient.SQLCommand(strcmd, myConn)
                    mSqlSelect.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    myAdapter.SelectCommand = mSqlSelect
                Case 2
                    myAdapter = New MySqlDataAdapter
                    Dim mMySqlSelect As New MySqlCommand(strcmd, myConn)
                    mMySqlSelect.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    myAdapter.SelectCommand = mMySqlSelect
            End Select

            Dim mySelectDataSet As New DataSet
            ' The table name stays "Arcardhead" for both sources, so that the Rep_contract2
            ' template can bind to a single name.
            myAdapter.Fill(mySelectDataSet, "Arcardhead")

            If mySelectDataSet.Tables("Arcardhead").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            ' Only this file name separates the two layouts. Both templates receive the same
            ' variable names.
            Dim Filename As String = myReportPath & "\Rep_contract2.mrt"

            dd.ScriptLanguage = StiReportLanguageType.VB
            dd.Load(Filename)
            ' The template is compiled before any variables are assigned, because the indexer
            ' writes into the compiled report.
            dd.Compile()


            dd("Companyname") = myCompanyName
            dd("Printname") = myUserName
            dd("Thaibaht1") = ThaiBaht(TxtTotalall.Value)
            dd("Thaibaht2") = ThaiBaht(TxtPayround.Value)

            dd("Engbaht1") = EngBaht(CStr(TxtTotalall.Value), myMaincurrency, mySubcurrency)
            dd("Engbaht2") = EngBaht(CStr(TxtPayround.Value), myMaincurrency, mySubcurrency)

            dd("mContractno") = TxtContractno.Text
            dd("mDays") = TxtDays.DateTime
            dd("mFirstpayday") = TxtFirstpayday.DateTime
            dd("mArtitle") = TxtArtitle.Text
            dd("mArname") = TxtArname.Text
            dd("mAraddr1_raw") = TxtAraddr1_raw.Text
            dd("mAraddr2_raw") = TxtAraddr2_raw.Text
            ' The age is passed as the control's text, not converted to an integer as in
            ' PrintData1.
            dd("mArage") = TxtArage.Text
            dd("mCarddes") = TxtCarddes.Text
            dd("mIDCard") = TxtIDCard.Text
            dd("mdes1") = Txtdes1.Text
            dd("mdes2") = Txtdes2.Text
            dd("mdes3") = Txtdes3.Text
            dd("mPrice") = TxtPrice.Text
            dd("mDown") = TxtDown.Text
            dd("mLoan") = TxtLoan.Text
            dd("mInteresting") = TxtInteresting.Text
            dd("mTotalall") = TxtTotalall.Text
            dd("mPayround") = TxtPayround.Text
            dd("mPayment") = TxtPayment.Text
            dd("mPayday") = TxtPayday.Text

            dd("mArtitle2") = TxtArtitle2.Text
            dd("mArname2") = TxtArname2.Text
            dd("mAraddr1_raw2") = TxtAraddr1_raw2.Text
            dd("mAraddr2_raw2") = TxtAraddr2_raw2.Text
            dd("mArage2") = TxtArage2.Text
            dd("mCarddes2") = TxtCarddes2.Text
            dd("mIDCard2") = TxtIDCard2.Text

            dd("mAraddr1") = TxtAraddr1.Text
            dd("mAraddr2") = TxtAraddr2.Text

            dd("mCompanyTitle") = TxtCompanyTitle.Text
            dd("mCompanyname") = TxtCompanyname.Text
            dd("mCompanyaddr1") = TxtCompanyaddr1.Text
            dd("mCompanyaddr2") = TxtCompanyaddr2.Text

            dd.RegData(mySelectDataSet)
            ' Show displays the report before the print log below is written.
            dd.Show()

            ' The log entry matches the one in PrintData1: a "P" action for this form and contract
            ' number, committed in its own transaction.
            Select Case myDatabasetype
                Case 0
                    myCmd = New OleDbCommand
                    oLogTransactionOLEDB = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    SaveLogAccess(Me.Text, Me.Name, TxtContractno.Text, "P", "", myConn, myCmd, oLogTransactionOLEDB)
                    oLogTransactionOLEDB.Commit()
                Case 1
                    myCmd = New SqlClient.SqlCommand
                    oLogTransactionSQLServer = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    SaveLogSQLServer(Me.Text, Me.Name, TxtContractno.Text, "P", "", myConn, myCmd, oLogTransactionSQLServer)
                    oLogTransactionSQLServer.Commit()
                Case 2
                    myCmd = New MySqlCommand
                    oLogTransactionMySQL = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    SaveLogMySQL(Me.Text, Me.Name, TxtContractno.Text, "P", "", myConn, myCmd, oLogTransactionMySQL)
                    oLogTransactionMySQL.Commit()
            End Select
            myConn.Close()
        Catch ex As Exception
            ' Errors are reported to the user and swallowed, so a failed print leaves no log entry
            ' behind.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The third print button hands off to PrintData3.
    ''' </summary>
    Private Sub ToolStripPrint3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint3.Click
        PrintData3()
    End Sub

End Class
