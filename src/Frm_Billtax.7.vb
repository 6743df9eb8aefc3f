' Loads and numbers tax bill documents for this form against whichever of three databases
' myDatabasetype selects: 0 uses OleDb, 1 SqlClient and 2 MySql, each opened with myStrConn.
' RunRefdoc proposes the next document number from the Docno table. ShowBill fetches a bill's
' header into the form's fields and its detail rows into the grid. ShowBill is reached from the
' seek dialog, which hands back a number through myFormParameterStrA, or when focus leaves the
' document or contract box. The detail buttons edit the grid and call CalTax after each change.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills TxtDocno with the next number: the stored prefix followed by RunDigit of the last used
    ''' run number plus one, so a stored run of 41 gives the prefix and RunDigit(42).
    ''' </summary>
    Private Sub RunRefdoc()
        ' A new connection and command of the matching provider are built on every call, so the
        ' shared myConn and myCmd fields always match the current database type.
        Select Case myDatabasetype
            Case 0 '"Access"
                myConn = New Data.OleDb.OleDbConnection
                myCmd = New Data.OleDb.OleDbCommand
            Case 1 '"SqlServer"
                myConn = New Data.SqlClient.SqlConnection
                myCmd = New Data.SqlClient.SqlCommand
            Case 2 '"Mysql"
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim myDs As DataSet
        Dim mySql As String = ""
        Dim myDrA As OleDbDataReader
        Dim myDrB As SqlDataReader
        Dim myDrC As MySqlDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' When myRunDoc is "N", no number is proposed: the connection is opened only to be
            ' closed, and mChkLoop is left as it was.
            If myRunDoc = "N" Then myConn.Close() : Exit Sub
            mySql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first Docno row is read; if the table is empty, HasRows is false and
            ' TxtDocno keeps its text.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtDocno.Text = mySqldr("Billtaxdocref") & RunDigit(mySqldr("Billtaxdocrun") + 1)
            End If
            mySqldr.Close()
            myConn.Close()
            ' mChkLoop is set only on success; on an error the Catch returns without touching it.
            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub BtnAddDetail_Click(sender As System.Object, e As System.EventArgs) Handles BtnAddDetail.Click
        ' mChkLoop is cleared while the new row is built and set back once CalTax has run.
        mChkLoop = False
        GridViewDetail.AddNewRow()
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "")
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "")
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
        ' The second AddNewRow moves focus to a fresh row, and deleting the focused row removes
        ' that one, leaving only the row filled with zeros and empty strings above.
        GridViewDetail.AddNewRow()
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
        CalTax()
        mChkLoop = True
    End Sub

    Private Sub BtnDeleteDatail_Click(sender As System.Object, e As System.EventArgs) Handles BtnDeleteDatail.Click
        ' Totals are recomputed by CalTax once the focused row has been removed.
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
        CalTax()
    End Sub

    Private Sub BtnSeekDoc_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekDoc.Click
        Dim vFrmSeekbilltax As New Frm_seekbilltax
        vFrmSeekbilltax.Location = New Point(129, 101)
        vFrmSeekbilltax.ShowDialog(Me)
        ' A blank or all-space value from the dialog means no bill was picked, so nothing is
        ' loaded.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowBill(myFormParameterStrA)
        End If
        ' Returning focus to TxtDocno means its Leave handler will look the number up again when
        ' focus moves on.
        TxtDocno.Focus()
    End Sub

    ''' <summary>
    ''' Both boxes share this handler, and either way the lookup uses the document number, not the
    ''' contract number.
    ''' </summary>
    Private Sub TxtDocno_Leave(sender As Object, e As System.EventArgs) Handles TxtDocno.Leave, TxtContractno.Leave
        If Trim(TxtDocno.Text).Length > 0 Then
            Call ShowBill(TxtDocno.Text)
        End If
    End Sub

    Private Sub ShowBill(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0 '"Access"
                myConn = New Data.OleDb.OleDbConnection
                myCmd = New Data.OleDb.OleDbCommand
            Case 1 '"SqlServer"
                myConn = New Data.SqlClient.SqlConnection
                myCmd = New Data.SqlClient.SqlCommand
            Case 2 '"Mysql"
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim myDs As DataSet
        Dim mySql As String = ""
        Dim myDrA As OleDbDataReader
        Dim myDrB As SqlDataReader
        Dim myDrC As MySqlDataReader
        ' OleDb binds placeholders by position, so Access gets "?" while the other providers match
        ' the "@Docno" name; the same named parameter is added in both cases.
        Dim vDocParam As String = If(myDatabasetype = 0, "?", "@Docno")
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Billtaxhead  Where Docno=" & vDocParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' Fields and grid are replaced only when a header row exists; for an unknown number
            ' the form keeps its current contents and mode.
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")

                TxtDocno.Text = mySqldr("Docno")
                TxtDays.DateTime = mySqldr("Days")
                ' A Cardtype of "1" selects the first entry; any other value selects the second.
                If mySqldr("Cardtype") = "1" Then ComboCardtype.SelectedIndex = 0 Else ComboCardtype.SelectedIndex = 1
                TxtContractno.Text = mySqldr("Contractno")
                TxtIDCard.Text = mySqldr("IDCard")
                TxtArtitle.Text = mySqldr("Artitle")
                TxtArname.Text = mySqldr("Arname")
                TxtAraddr1.Text = mySqldr("Araddr1")
                TxtAraddr2.Text = mySqldr("Araddr2")
                TxtArtel.Text = mySqldr("Artel")

                ' Taxtype is stored counting from 1 while the combo index counts from 0, so a
                ' Taxtype of 2 selects index 1.
                ComboTaxtype.SelectedIndex = mySqldr("Taxtype") - 1
                TxtTaxrate.Value = mySqldr("Taxrate")
                TxtTotalpay.Value = mySqldr("Totalpay")
                TxtTotalreduce.Value = mySqldr("Totalreduce")
                TxtReduceclose.Value = mySqldr("Reduceclose")
                TxtTotalamount.Value = mySqldr("Totalamount")
                TxtTotaltrade.Value = mySqldr("Totaltrade")
                TxtTotaltax.Value = mySqldr("Totaltax")
                TxtTotalall.Value = mySqldr("Totalall")

                TxtUsercode.Text = mySqldr("Usercode")
                TxtUsername.Text = mySqldr("Username")
                TxtComments.Text = mySqldr("Comments")
                ' The reader is closed before the adapter runs a second command on the same open
                ' connection.
                mySqldr.Close()
                mySql = "Select * From Billtaxdetail  Where Docno=" & vDocParam & " "
                Select Case myDatabasetype
                    Case 0 '"Access"
                        myAdapter = New Data.OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New Data.OleDb.OleDbCommand(mySql, myConn)
                    Case 1 '"SqlServer"
                        myAdapter = New Data.SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New Data.SqlClient.SqlCommand(mySql, myConn)
                    Case 2 '"Mysql"
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                End Select
                ' The detail query uses its own new command, so the document number parameter is
                ' added again here.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                myDs = New DataSet
                myAdapter.Fill(myDs, "Billtaxdetail")
                ' Each load fills a fresh DataSet, so the grid's previous detail table is
                ' replaced, not merged.
                GridControlDetail.DataSource = myDs.Tables("Billtaxdetail")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

End Class
