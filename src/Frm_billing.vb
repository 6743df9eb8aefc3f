' Code behind a billing form. It prints or designs a Stimulsoft bill report from View_bill
' filtered by the reference number, looks up a person code, proposes the next reference number
' from the Docno table, and adds or removes rows in the detail and payment grids. Each database
' routine picks a provider from myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL) and recreates the
' shared myConn and myCmd fields. It then opens the connection with myStrConn, reads, and closes
' again. After showing or designing the report, PrintData writes an access-log entry inside a
' committed transaction on the same connection.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    'ปุ่ม Design / Print

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        ' "P" makes PrintData check mCanprint, require at least one matching row and open the
        ' preview.
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        ' Any value other than "P" is treated as design mode: mCandesign is checked instead and
        ' the designer opens even when no row matches.
        PrintData("D")
    End Sub

    ''' <summary>
    ''' A permission flag of "N" returns silently, before any connection is created.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim MyDs As DataSet
        Dim mySql As String
        Dim myFile As String
        Dim decTmp As Decimal
        '-----
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        ' Only values 0 to 2 replace myConn; any other value leaves the previous connection object
        ' in place.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim MyRep As New Stimulsoft.Report.StiReport
        myFile = ""
        mySql = ""
        Try
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            'connection
            With myConn
                ' The connection is closed before ConnectionString is set, because ADO.NET rejects
                ' a connection-string change on an open connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The same parameter name is bound for every provider; OleDb binds by position, which
            ' still matches here because there is a single parameter.
            mySql = "Select * From View_bill  " & _
                "Where RefNo=@RefNo "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@RefNo", TxtRefNo.Text)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@RefNo", TxtRefNo.Text)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@RefNo", TxtRefNo.Text)
            End Select

            MyDs = New DataSet
            ' The table name "View_bill" must match the later row checks and the data registered
            ' with the report.
            myAdapter.Fill(MyDs, "View_bill")
            'CheckData
            If mChkprintdata = "P" Then
                ' In print mode an empty result shows mNotFoundMsg and stops; design mode
                ' continues with the empty table so the layout can still be edited.
                If MyDs.Tables("View_bill").Rows.Count = 0 Then
                    Cursor.Current = System.Windows.Forms.Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            '-------------------------------

            If MyDs.Tables("View_bill").Rows.Count > 0 Then
                ' Only the first row's Totalall is used, rounded to 2 decimals with Decimal
                ' banker's rounding: 1234.567 gives 1234.57 and 1234.565 gives 1234.56. With no
                ' rows, decTmp stays 0.
                decTmp = Math.Round(MyDs.Tables("View_bill").Rows(0).Item("Totalall"), 2)
            End If
            ' ComboArtype "N" selects Rep_billtmp.mrt; any other text selects Rep_bill.mrt from
            ' the same folder.
            If ComboArtype.Text = "N" Then
                myFile = myReportPath & "\Rep_billtmp.mrt"
            Else
                myFile = myReportPath & "\Rep_bill.mrt"
            End If

            With MyRep
                .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                .Load(myFile)
                ' The report is compiled before the Item assignments, so the values are set on the
                ' compiled report.
                .Compile()
                'Master
                .Item("Companyname") = myCompanyName
                .Item("Companybranchcode") = myCompanyBranchcode
                .Item("Companyaddr") = myCompanyAddr1 & myCompanyAddr2
                .Item("Companytax") = myCompanyTax
                .Item("Companytel") = myCompanyTel

                .Item("Printname") = myUserName
                ' The amount in words is Thai text via ThaiBaht when myLanguage is "TH"; otherwise
                ' EngBaht receives the amount as a string together with the main and sub currency
                ' names.
                If myLanguage = "TH" Then
                    .Item("Thaibaht") = ThaiBaht(decTmp)
                Else
                    .Item("Thaibaht") = EngBaht(CStr(decTmp), myMaincurrency, mySubcurrency)
                End If
                ' The filled dataset is registered before Show or Design so the report can bind to
                ' the View_bill table.
                .RegData(MyDs)
                If mChkprintdata = "P" Then
                    .Show()
                Else
                    .Design()
                End If
            End With
            ' The action is logged as "P" for print or "S" for design, using the provider-specific
            ' SaveLog routine. Each routine runs inside a ReadCommitted transaction on the
            ' still-open myConn and commits afterwards. An exception skips the commit and goes to
            ' the message below.
            Select Case myDatabasetype
                Case 0
                    myCmd = New OleDb.OleDbCommand
                    Dim trans As OleDb.OleDbTransaction
                    trans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, TxtRefNo.Text, "P", "", myConn, myCmd, trans)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, TxtRefNo.Text, "S", "", myConn, myCmd, trans)
                    End If
                    trans.Commit()
                Case 1
                    myCmd = New SqlClient.SqlCommand
                    Dim trans As SqlClient.SqlTransaction
                    trans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, TxtRefNo.Text, "P", "", myConn, myCmd, trans)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, TxtRefNo.Text, "S", "", myConn, myCmd, trans)
                    End If
                    trans.Commit()
                Case 2
                    myCmd = New MySql.Data.MySqlClient.MySqlCommand
                    Dim trans As MySql.Data.MySqlClient.MySqlTransaction
                    trans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, TxtRefNo.Text, "P", "", myConn, myCmd, trans)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, TxtRefNo.Text, "S", "", myConn, myCmd, trans)
                    End If
                    trans.Commit()
            End Select

            myConn.Close()
            '--
        Catch ex As Exception
            ' Finally restores the cursor and closes the connection on every path; closing an
            ' already closed connection does not raise, so the earlier explicit closes do not
            ' conflict.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = System.Windows.Forms.Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDeletePay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeletePay.Click
        ' Removes the focused payment row; unlike the detail grid, nothing is recalculated
        ' afterwards.
        GridViewPay.DeleteRow(GridViewPay.FocusedRowHandle)
    End Sub

    Private Sub GridViewDetail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.GotFocus
        ' KeyPreview is off while a grid has focus, so the form does not receive key events before
        ' the grid. The matching LostFocus handler turns it back on.
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewDetail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub GridViewPay_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPay.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewPay_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPay.LostFocus
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' This handler is wired to BtnSeekUser. The lookup dialog returns its choice through the
    ''' shared myFormParameterStrA, and a blank or whitespace-only value means nothing was chosen.
    ''' </summary>
    Private Sub BtnArsector_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekUser.Click
        Dim FRM As New Frm_seekpersoncode
        FRM.Location = New System.Drawing.Point(129, 101)
        FRM.ShowDialog(Me)
        '--
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPerson(myFormParameterStrA)
        End If
        TxtUsercode.Focus()
    End Sub

    Private Sub TxtUsercode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUsercode.Leave
        ' A lookup runs only for non-blank text, so clearing the box leaves TxtUsername unchanged.
        If Trim(TxtUsercode.Text).Length > 0 Then
            ShowPerson(TxtUsercode.Text)
        End If
    End Sub

    Private Sub ShowPerson(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        '-----
        Dim mySql As String = ""
        Dim myDr1 As OleDb.OleDbDataReader
        Dim myDr2 As SqlClient.SqlDataReader
        Dim myDr3 As MySql.Data.MySqlClient.MySqlDataReader

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '------------

            mySql = "Select * From Personcode Where Personcode=@Personcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' A single Read fetches the first match. With no match the text boxes keep their
            ' current values, and only the first row is ever used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtUsercode.Text = mySqldr.Item("Personcode")
                TxtUsername.Text = mySqldr.Item("Personname")
            End If

            mySqldr.Close()
            myConn.Close()
            ' mChkLoop is set True only on success; the Catch path leaves it unchanged.
            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub


    Private Sub BtnAutorun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        ' mChkrundoc is set to "Y" before the number is generated.
        mChkrundoc = "Y"
        RunRefdoc()
        TxtDays.Focus()
    End Sub

    Private Sub RunRefdoc()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        '-----
        Dim mySql As String = ""
        Dim myDr1 As OleDb.OleDbDataReader
        Dim myDr2 As SqlClient.SqlDataReader
        Dim myDr3 As MySql.Data.MySqlClient.MySqlDataReader

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '------------
            If myRunDoc = "N" Then
                myConn.Close()
                Exit Sub
            End If

            mySql = "Select * From Docno"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn

                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The new number is the first Docno row's Refnodocref prefix followed by RunDigit
                ' of Refnodocrun + 1. For example, prefix "BL" with a stored run of 41 gives "BL"
                ' & RunDigit(42). The stored counter is only read here, not updated.
                TxtRefNo.Text = mySqldr.Item("Refnodocref") & RunDigit(mySqldr.Item("Refnodocrun") + 1)

            End If
            mySqldr.Close()
            myConn.Close()
            ' As in ShowPerson, mChkLoop becomes True only when the query completes.
            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnAddDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddDetail.Click
        ' mChkLoop stays False while the new row's cells are being filled and becomes True just
        ' before CalTax.
        mChkLoop = False
        GridViewDetail.AddNewRow()
        ' Text columns start as "" and amount columns as 0.0, so the new row holds values instead
        ' of nulls.
        GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paytype"), "")
        GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Item"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Itemend"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Itemquan"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), "")
        GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Paymoney"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Loan_paymoney"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Interres_paymoney"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Vat_paymoney"), 0.0)
        ' The second AddNewRow commits the filled row by starting another new row, which DeleteRow
        ' then removes, leaving exactly one added row.
        GridViewDetail.AddNewRow()
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
        mChkLoop = True
        ' The totals are recalculated after every added or deleted detail row.
        CalTax()
    End Sub

    Private Sub BtnDeleteDatail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDeleteDatail.Click
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
        CalTax()
    End Sub

    Private Sub BtnRundoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRundoc.Click
        ' A running document number is generated only when ChkMode reports "A" for this form's
        ' title; mChkruntemp is set to "Y" first.
        If ChkMode(Me.Text) = "A" Then
            mChkruntemp = "Y"
            RunDoc()
            TxtDocno.Focus()
        End If
    End Sub

End Class
