' Prints or opens the designer for the deposit report of the contract number in TxtContractno, and
' edits that contract's detail and reference grids. PrintData loads Deposithead, Depositdetail and
' Depositref rows into one DataSet through a connection and adapter built for the provider in
' myDatabasetype (0 OleDb, 1 SqlClient, 2 MySqlClient). It then fills a Stimulsoft template and
' writes an access log row in a transaction. The grid handlers add, delete and renumber rows and
' toggle KeyPreview. They keep Depositremain equal to Deposit minus Cutdeposit, with the shared
' flag mChkLoop switching that recalculation off while BtnAddDetail seeds a new row.
Imports Stimulsoft.Report
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class Frm_deposit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A value of "P" shows the report and needs mCanprint other than "N". Any other value opens
    ''' the designer and needs mCandesign other than "N". The same choice later sets the logged
    ''' action code to "P" or "S".
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If
        ' Each call gets a fresh connection of the configured provider. A myDatabasetype outside 0
        ' to 2 leaves myConn as it was, and the adapter switches below likewise leave myAdapter
        ' unchanged.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlClient.MySqlConnection

        End Select
        Dim StiRep As New StiReport
        Dim mReportFileName As String = ""
        Dim mSqlStr As String = ""

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' Closing first matters because the connection string can only be changed while
                ' the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'Deposithead
            mSqlStr = "Select * From Deposithead  Where Contractno=@Contractno "
            'Set myAdapter 
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSqlStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSqlStr, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSqlStr, myConn)
            End Select
            ' Every query in this method binds the contract from the text box as a parameter
            ' rather than splicing it into the SQL text.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            'Get myAdapter
            Dim tbl As New DataSet
            myAdapter.Fill(tbl, "Deposithead")
            ' Three detail filters follow. ChkSelect keeps only the focused grid row's Item,
            ' ChkPrint keeps only rows with Status 'N', and otherwise all detail rows of the
            ' contract are loaded. ChkSelect wins when both boxes are checked.
            If ChkSelect.Checked = True Then
                'Depositdetail
                mSqlStr = "Select * From Depositdetail Where Contractno = @Contractno "
                If ChkSelect.Checked = True Then
                    mSqlStr = mSqlStr & " And Item =@Item "
                End If
                'Set myAdapter
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSqlStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSqlStr, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSqlStr, myConn)
                End Select
                ' Contractno is added before Item, matching their order in the SQL text, which
                ' matters for OleDb because it binds parameters by position.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                If ChkSelect.Checked = True Then
                    ' The Item value comes from the grid's focused row, not from the database, so
                    ' the chosen line must be focused before printing.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Item", GridViewDetail.GetFocusedRowCellValue("Item"))
                End If
                'Get myAdapter
                myAdapter.Fill(tbl, "Depositdetail")
            Else
                If ChkPrint.Checked = True Then
                    'Depositdetail
                    mSqlStr = "Select * From Depositdetail Where Contractno=@Contractno "
                    ' 'N' is also the Status that BtnAddDetail gives every new detail row.
                    mSqlStr = mSqlStr & " And Status='N' "
                    'Set myAdapter
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mSqlStr, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mSqlStr, myConn)
                        Case 2
                            myAdapter = New MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSqlStr, myConn)
                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    'Get myAdapter
                    myAdapter.Fill(tbl, "Depositdetail")
                Else
                    'Depositdetail
                    mSqlStr = "Select * From Depositdetail Where Contractno=@Contractno "
                    'Set myAdapter
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mSqlStr, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mSqlStr, myConn)
                        Case 2
                            myAdapter = New MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSqlStr, myConn)
                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    'Get myAdapter
                    myAdapter.Fill(tbl, "Depositdetail")
                End If
            End If
            'Depositref
            mSqlStr = "Select * From Depositref Where Contractno=@Contractno "
            'Set myAdapter 
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSqlStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSqlStr, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSqlStr, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            'Get myAdapter
            myAdapter.Fill(tbl, "Depositref")

            ' Only the head table is checked after all three fills, so a contract with a head row
            ' but no detail or reference rows still prints. A missing head closes the connection
            ' and stops before any template is loaded.
            If tbl.Tables("Deposithead").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If
            ' The template path is myReportPath plus a fixed file name. The single-item selection
            ' uses Rep_depositbill.mrt and every other case uses Rep_deposit.mrt.
            If ChkSelect.Checked = True Then
                mReportFileName = myReportPath & "\Rep_depositbill.mrt"
            Else
                mReportFileName = myReportPath & "\Rep_deposit.mrt"
            End If

            Dim mbahtdeposit As Decimal
            ' The amount to spell out is read from the focused grid row, not from the loaded
            ' DataSet. An empty or non-numeric cell makes CDec throw, which ends in the Catch
            ' message below.
            mbahtdeposit = CDec(GridViewDetail.GetRowCellValue(GridViewDetail.FocusedRowHandle, GridViewDetail.Columns("Deposit")))

            ' The order is required: the script language is set before Load, and Compile runs
            ' before the variables are assigned through the report indexer. RegData then attaches
            ' the DataSet, whose tables are named Deposithead, Depositdetail and Depositref by the
            ' Fill calls.
            StiRep.ScriptLanguage = StiReportLanguageType.VB
            StiRep.Load(mReportFileName)
            StiRep.Compile()
            StiRep("Companyname") = myCompanyName
            StiRep("Printname") = myUserName
            ' The same focused-row Deposit feeds both spelled-out variables, so for a Deposit of
            ' 1500 both receive 1500 in different wordings.
            StiRep("THbahtdeposit") = ThaiBaht(CDec(mbahtdeposit))
            StiRep("ENbahtdeposit") = EngBaht(mbahtdeposit, myMaincurrency, mySubcurrency)
            StiRep.RegData(tbl)
            If mChkprintdata = "P" Then
                StiRep.Show()
            Else
                StiRep.Design()
            End If
            'เก็บ log การเรียกดูข้อมูล
            Select Case myDatabasetype
                ' The log row is written after the viewer or designer call returns, inside a
                ' ReadCommitted transaction of the matching provider type. If the SaveLog call
                ' throws, Commit is skipped and control passes to the Catch block.
                Case 0
                    myCmd = New OleDb.OleDbCommand
                    Dim myOleTran As OleDbTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, TxtContractno.Text, "P", "", myConn, myCmd, myOleTran)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, TxtContractno.Text, "S", "", myConn, myCmd, myOleTran)
                    End If
                    myOleTran.Commit()
                Case 1
                    myCmd = New SqlClient.SqlCommand
                    Dim mySQLTran As SqlTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, TxtContractno.Text, "P", "", myConn, myCmd, mySQLTran)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, TxtContractno.Text, "S", "", myConn, myCmd, mySQLTran)
                    End If
                    mySQLTran.Commit()
                Case 2
                    myCmd = New MySqlClient.MySqlCommand
                    Dim myMySqlTran As MySqlTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, TxtContractno.Text, "P", "", myConn, myCmd, myMySqlTran)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, TxtContractno.Text, "S", "", myConn, myCmd, myMySqlTran)
                    End If
                    myMySqlTran.Commit()
            End Select
            ' Closing again in Finally is harmless, because Close on an already closed ADO.NET
            ' connection does nothing.
            myConn.Close()
        Catch ex As Exception
            ' Any failure, including connection, SQL, report-loading and conversion errors, is
            ' reported as mErrorMsg followed by the exception text.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDeletePay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteRef.Click
        ' This handler only removes the focused row from the grid and issues no database command
        ' itself.
        GridViewRef.DeleteRow(GridViewRef.FocusedRowHandle)
    End Sub

    Private Sub BtnDeleteDatail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteDatail.Click
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
    End Sub

    Private Sub GridViewDetail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.GotFocus
        ' KeyPreview is off while a grid has focus so the form's own key handling does not take
        ' keys typed into grid cells. LostFocus turns it back on.
        KeyPreview = False
    End Sub

    Private Sub GridViewDetail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.LostFocus
        KeyPreview = True
    End Sub

    Private Sub GridViewRef_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewRef.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridViewRef_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewRef.LostFocus
        KeyPreview = True
    End Sub

    Private Sub BtnAddDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddDetail.Click
        ' Clearing mChkLoop makes GridViewDetail_CellValueChanged return at once, so seeding the
        ' default cells does not trigger the remain recalculation.
        mChkLoop = False
        GridViewDetail.AddNewRow()
        ' Item is taken from RowCount at the moment the new row exists. Numbers can therefore
        ' repeat or skip after deletions until BtnAdjitemDetail renumbers them.
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), GridViewDetail.RowCount)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Days"), Date.Now.Date)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "")
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Deposit"), CDbl(0))
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Cutdeposit"), CDbl(0))
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Depositremain"), CDbl(0))
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Status"), "N")
        ' The second AddNewRow moves focus off the seeded row so it is kept. The blank row it
        ' creates is then deleted straight away.
        GridViewDetail.AddNewRow()
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
        ' Restored only after the seeded row is settled, so later user edits recalculate
        ' Depositremain again.
        mChkLoop = True
    End Sub

    Private Sub BtnAddRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddRef.Click
        GridViewRef.AddNewRow()
        ' Reference rows are numbered from RowCount in the same way as detail rows and are
        ' renumbered by BtnAdjitemRef.
        GridViewRef.SetFocusedRowCellValue(GridViewRef.Columns("Item"), GridViewRef.RowCount)
        GridViewRef.SetFocusedRowCellValue(GridViewRef.Columns("RefNo"), "")
        GridViewRef.SetFocusedRowCellValue(GridViewRef.Columns("Itemcut"), CDbl(0))
        GridViewRef.AddNewRow()
        GridViewRef.DeleteRow(GridViewRef.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' Renumbers Item as 1 to RowCount in the grid's current display order by walking the focus row
    ''' by row. For example, after row 2 of 4 is deleted, the items 1, 3 and 4 become 1, 2 and 3.
    ''' Focus ends on the first row.
    ''' </summary>
    Private Sub BtnAdjitemCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjitemDetail.Click
        Dim I As Integer
        GridViewDetail.MoveFirst()
        For I = 1 To GridViewDetail.RowCount
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), I)
            GridViewDetail.MoveNext()
        Next
        GridViewDetail.MoveFirst()
    End Sub

    Private Sub BtnAdjitemPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjitemRef.Click
        Dim I As Integer
        GridViewRef.MoveFirst()
        For I = 1 To GridViewRef.RowCount
            GridViewRef.SetFocusedRowCellValue(GridViewRef.Columns("Item"), I)
            GridViewRef.MoveNext()
        Next
        GridViewRef.MoveFirst()
    End Sub

    Private Sub GridViewDetail_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewDetail.CellValueChanged
        Dim mDeposit As Double
        Dim mCutdeposit As Double

        Dim mCutdeposit1 As Double
        Dim mDeposit1 As Double

        ' Skips all work while BtnAddDetail is seeding a new row, so only real edits recalculate.
        If mChkLoop = False Then
            Exit Sub
        End If

        ' Matches on the column's Name property, so Deposit and Cutdeposit must be the grid
        ' columns' names for this to fire. For example, Deposit 1000 with Cutdeposit 250 gives a
        ' Depositremain of 750. Edits to other columns skip both branches but still refresh the
        ' total.
        If e.Column.Name = "Deposit" Then
            mDeposit = CDbl(e.Value)
            ' The partner value is read from the focused row, which assumes the edited cell
            ' belongs to the focused row.
            mCutdeposit = GridViewDetail.GetFocusedRowCellValue("Cutdeposit")
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Depositremain"), mDeposit - mCutdeposit)
        End If
        If e.Column.Name = "Cutdeposit" Then
            mCutdeposit1 = CDbl(e.Value)
            mDeposit1 = GridViewDetail.GetFocusedRowCellValue("Deposit")
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Depositremain"), mDeposit1 - mCutdeposit1)
        End If

        ' The summary must be refreshed before it is read, or TxtTotalremain would show the total
        ' from before this edit. Rounding is to 2 places with midpoints going away from zero, so
        ' 10.125 becomes 10.13, where banker's rounding would give 10.12.
        GridViewDetail.UpdateTotalSummary()
        TxtTotalremain.Value = CDec(Math.Round(Depositremain.SummaryItem.SummaryValue, 2, MidpointRounding.AwayFromZero))

        mChkLoop = True
    End Sub
End Class
