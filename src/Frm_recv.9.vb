' Prints or opens the layout designer for the current receipt with a Stimulsoft report, and fills
' the reason, person and reference-document fields from lookups. Each database routine picks the
' OleDb, SqlClient or MySql classes from myModule.myDatabasetype (0, 1 or 2). It then opens a new
' connection in the shared myConn from myStrConn and closes it before returning. The seek buttons
' open a modal picker and then read myFormParameterStrA, passing any non-blank value on to the
' matching Show routine.
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Components
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors

Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs PrintData in preview mode, so the data must exist and the access is logged with action
    ''' "P".
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    ''' <summary>
    ''' Runs PrintData in design mode, which opens the layout designer even when no rows match and
    ''' logs action "S".
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' mChkprintdata is "P" to show the report; any other value opens the designer. It loads
    ''' View_recv rows for TxtDocno, fills report variables and then writes an access-log entry in
    ''' its own transaction.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim mDataset1 As DataSet
        Dim mPathReport As String
        Dim myReport As StiReport
        Dim mSql As String
        Dim myTrans As System.Data.OleDb.OleDbTransaction
        Dim mytrans1 As System.Data.SqlClient.SqlTransaction
        Dim mytrans2 As MySql.Data.MySqlClient.MySqlTransaction

        ' A flag of "N" ends the routine silently, before any connection is opened or message is
        ' shown.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If
        Select Case myModule.myDatabasetype

            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        myReport = New StiReport
        mPathReport = myReportPath & "\Rep_recv.mrt"
        mSql = ""
        Try

            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' myConn is shared with the other lookups, so an open connection is closed before
                ' its connection string is replaced.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From View_recv Where Docno=@Docno "
            Select Case myModule.myDatabasetype

                Case 0
                    myAdapter = New System.Data.OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            ' The document number is sent as a parameter rather than joined into the SQL text.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)

            mDataset1 = New DataSet
            myAdapter.Fill(mDataset1, "View_recv")
            ' Only preview mode stops on an empty result, so the designer can still open the
            ' layout with no data.
            If mChkprintdata = "P" Then
                If mDataset1.Tables("View_recv").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' Finally also closes the connection; closing an already closed ADO.NET
                    ' connection does nothing.
                    myConn.Close()
                    Exit Sub
                End If
            End If
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(mPathReport)
            ' The report variables below are assigned after Compile, so they are set on the
            ' compiled report.
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Companyaddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            ' The total is written out as words through ThaiBaht only when myLanguage is "TH";
            ' otherwise the variable is set to an empty string.
            If myLanguage = "TH" Then
                myReport("Thaibaht") = ThaiBaht(TxtTotalall.Value)
            Else
                myReport("Thaibaht") = ""
            End If
            ' The filled DataSet is registered under its table name View_recv, the name the report
            ' layout is expected to use.
            myReport.RegData(mDataset1)
            If mChkprintdata = "P" Then
                myReport.Show()
            Else
                myReport.Design()
            End If
            ' The log entry is written only after Show or Design has been called without an error.
            ' Any exception before this point skips the log and goes to the Catch message.
            Select Case myModule.myDatabasetype

                Case 0
                    myCmd = New System.Data.OleDb.OleDbCommand
                    ' Each provider needs its own transaction type, so the three cases are
                    ' identical except for the log routine and the variable that holds the
                    ' transaction.
                    myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        myModule.SaveLogAccess(Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTrans)
                    Else
                        myModule.SaveLogAccess(Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTrans)
                    End If
                    myTrans.Commit()

                Case 1
                    myCmd = New System.Data.SqlClient.SqlCommand
                    mytrans1 = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        myModule.SaveLogSQLServer(Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, mytrans1)
                    Else
                        myModule.SaveLogSQLServer(Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, mytrans1)
                    End If
                    mytrans1.Commit()

                Case 2
                    myCmd = New MySql.Data.MySqlClient.MySqlCommand
                    mytrans2 = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        myModule.SaveLogMySQL(Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, mytrans2)
                    Else
                        myModule.SaveLogMySQL(Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, mytrans2)
                    End If
                    mytrans2.Commit()
            End Select
            myConn.Close()
            ' Leaving here still runs Finally, which restores the cursor.
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' After the modal picker returns, a non-blank myFormParameterStrA is looked up as a reason
    ''' code; a blank value leaves the fields unchanged.
    ''' </summary>
    Private Sub BtnSeekReasoncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekReasoncode.Click
        Dim myFormseekreason As New Frm_seekreason
        myFormseekreason.Location = New Point(129, 101)
        myFormseekreason.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowReason(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Fills TxtReasoncode and TxtReasondes from the first Reasoncode row that matches SeekCode;
    ''' when nothing matches, both boxes keep their old text.
    ''' </summary>
    Private Sub ShowReason(ByVal SeekCode As String)
        Dim mDataset1 As DataSet
        Dim mSql As String
        Dim mReader As System.Data.OleDb.OleDbDataReader
        Dim mReader1 As System.Data.SqlClient.SqlDataReader
        Dim mReader2 As MySql.Data.MySqlClient.MySqlDataReader
        ' An empty code returns before any connection is created.
        If SeekCode.Length = 0 Then
            Exit Sub
        End If
        Select Case myModule.myDatabasetype

            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Reasoncode Where Reasoncode=@SeekCode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader() 'SQL Select
            End With

            ' Read advances to the first row, if there is one; HasRows then tells whether the Item
            ' calls have a row to read.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtReasoncode.Text = mySqldr.Item("Reasoncode")
                TxtReasondes.Text = mySqldr.Item("Reasondes")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the reason lookup, but with the person-code picker, feeding ShowPersoncode.
    ''' </summary>
    Private Sub BtnSeekRecv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekRecv.Click
        Dim myFormcode As New Frm_seekpersoncode
        myFormcode.Location = New Point(129, 101)
        myFormcode.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPersoncode(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Fills TxtRecvcode and TxtRecvname from the first Personcode row matching SeekCode, following
    ''' the same connection and reader steps as ShowReason.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Dim mDataset1 As DataSet
        Dim mSql As String
        Dim mReader As System.Data.OleDb.OleDbDataReader
        Dim mReader1 As System.Data.SqlClient.SqlDataReader
        Dim mReader2 As MySql.Data.MySqlClient.MySqlDataReader
        If SeekCode.Length = 0 Then
            Exit Sub
        End If
        Select Case myModule.myDatabasetype

            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Personcode Where Personcode=@SeekCode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader() 'SQL Select
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtRecvcode.Text = mySqldr.Item("Personcode")
                TxtRecvname.Text = mySqldr.Item("Personname")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Leaving a non-empty reference field looks it up right away, so a typed code gets the same
    ''' handling as one chosen with the seek button.
    ''' </summary>
    Private Sub TxtRefdoc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRefdoc.Leave
        If TxtRefdoc.Text.Length > 0 Then
            ShowOpen(TxtRefdoc.Text)
        End If
    End Sub
    ''' <summary>
    ''' Opens the reference-document picker and passes a non-blank result to ShowOpen, just as the
    ''' Leave handler does with typed text.
    ''' </summary>
    Private Sub BtnSeekRefdoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekRefdoc.Click
        Dim myFormSeek As New Frm_seekopen
        myFormSeek.Location = New Point(129, 101)
        myFormSeek.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowOpen(myFormParameterStrA)
        End If
    End Sub

End Class
