' Prints or opens the designer for the daily tax-bill report, and handles the form's toolbar, grid
' keyboard and money-calculation buttons. PrintData checks the user's print or design right, then
' opens a connection for the provider chosen by myDatabasetype (0 OleDb, 1 SqlClient, 2 MySql). It
' then fills View_billtax rows for the chosen day and writes each row's amount in words into
' Textbaht. Next it loads and compiles the Stimulsoft template, shows or designs it, and finally
' records the action in a log within a transaction on the same connection.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report

Partial Public Class Frm_billtaxcalc
    Inherits System.Windows.Forms.Form

#Region "Control"

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' mChkprintdata is "P" to print and anything else (the callers pass "D") to design; it also
    ''' selects the rights flag and the log action code.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim ds As DataSet
        Dim mPath As String
        Dim myReport As StiReport = New StiReport
        Dim XSql As String

        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        ' The connection type set here must match the adapter, command and transaction types
        ' chosen below for the same myDatabasetype value.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        mPath = ""
        XSql = ""

        Dim mytrans As OleDbTransaction
        Dim mytrans1 As SqlTransaction
        Dim mytrans2 As MySqlTransaction
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' myConn is shared by the form's methods, so any connection left open is closed
                ' before the connection string is reset.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'Create statement
            XSql = "Select View_billtax.*,Arname As Textbaht From View_billtax  Where Days=" & SeekDate(TxtDays.DateTime) & " "
            XSql = XSql & " Order by Docno,Paytype "
            'End of Create statement
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(XSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(XSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(XSql, myConn)
            End Select
            ds = New DataSet
            myAdapter.Fill(ds, "View_billtax")
            ' An empty result stops only printing; design mode goes on with no rows so the
            ' template can still be edited.
            If mChkprintdata = "P" Then
                If ds.Tables("View_billtax").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            Dim mMoney As New Decimal
            Dim mText As String
            mMoney = 0
            ' Each row's Totalall is rounded to two places before conversion, e.g. 1234.567
            ' becomes 1234.57, and myLanguage "TH" picks ThaiBaht while every other value uses
            ' EngBaht with the main and sub currency names.
            For iRow As Integer = 0 To ds.Tables("View_billtax").Rows.Count - 1
                mMoney = Math.Round(ds.Tables("View_billtax").Rows(iRow)("Totalall"), 2)
                If myLanguage = "TH" Then
                    mText = ThaiBaht(mMoney)
                    ds.Tables("View_billtax").Rows(iRow)("Textbaht") = mText
                Else
                    mText = EngBaht(mMoney, myMaincurrency, mySubcurrency)
                    ds.Tables("View_billtax").Rows(iRow)("Textbaht") = mText
                End If
            Next iRow

            mPath = myReportPath & "\Rep_billtaxcalc.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.VB
            myReport.Load(mPath)
            ' The template is compiled before the company and user variables are set, because they
            ' are assigned through the report's indexer.
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Companybranchcode") = myCompanyBranchcode
            myReport("Companyaddr") = myCompanyAddr1 & myCompanyAddr2
            myReport("Companytax") = myCompanyTax
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            ' Fill named the table View_billtax, and RegData hands over the whole DataSet under
            ' that name.
            myReport.RegData(ds)
            If mChkprintdata = "P" Then
                myReport.Show()
            Else
                myReport.Design()
            End If
            ' The log is written only after Show or Design returns without an exception, with "P"
            ' for print and "S" for design plus the selected date. Each provider gets its own
            ' transaction type, committed once the log call returns.
            Select Case myDatabasetype
                Case 0
                    myCmd = New OleDbCommand
                    mytrans = myConn.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, TxtDays.DateTime.Date, "P", "", myConn, myCmd, mytrans)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, TxtDays.DateTime.Date, "S", "", myConn, myCmd, mytrans)
                    End If
                    mytrans.Commit()
                Case 1
                    myCmd = New SqlCommand
                    mytrans1 = myConn.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDays.DateTime.Date, "P", "", myConn, myCmd, mytrans1)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDays.DateTime.Date, "S", "", myConn, myCmd, mytrans1)
                    End If
                    mytrans1.Commit()
                Case 2
                    myCmd = New MySqlCommand
                    mytrans2 = myConn.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, TxtDays.DateTime.Date, "P", "", myConn, myCmd, mytrans2)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, TxtDays.DateTime.Date, "S", "", myConn, myCmd, mytrans2)
                    End If
                    mytrans2.Commit()
            End Select
            myConn.Close()
        Catch Ex As Exception
            MessageBox.Show(mErrorMsg & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            ' The connection is closed whether or not an error occurred, and the wait cursor is
            ' cleared.
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' KeyPreview is off while the grid has focus and back on when it loses focus, so the grid's
    ''' own KeyDown handler takes the keys first.
    ''' </summary>
    Private Sub GridViewDetail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.GotFocus
        Me.KeyPreview = False
    End Sub
    Private Sub GridViewDetail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.LostFocus
        Me.KeyPreview = True
    End Sub
    ''' <summary>
    ''' Enter and Down move forward one cell by sending Tab, and Up sends Shift+Tab. The function
    ''' keys run the same actions as the toolbar: F2 saves, F4 clears, F5 prints, F6 designs, F9
    ''' closes and F12 switches the mode text in the title.
    ''' </summary>
    Private Sub GridViewDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDetail.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' The language form gets this form's name through myFormParameterStrA and is not
            ' offered when myVersion is "SS".
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myform As Frm_language = New Frm_language
                myform.Location = New Point(129, 101)
                myform.ShowDialog()
            End If
        End If
    End Sub
    Private Sub BtnCalmoney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalmoney.Click
        Call CalcItemmoney()
    End Sub
#End Region
End Class
