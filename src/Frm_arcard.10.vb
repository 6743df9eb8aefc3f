' Fills parts of an account-card form: it looks up a person by ID card, proposes the next contract
' number, keeps the price in step with quantity and amount, and appends prefilled rows to the card
' grid. Both lookups rebuild the shared connection and command in myModule for the configured
' database type and open them with myModule.myStrConn. They then read only the first row and close
' again. Any error is shown in a message box and ends that method early. Adding a grid row sets
' mChkLoop to False while the defaults are written and back to True afterwards.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns

Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

    Private Sub TxtIDCard_Leave(sender As Object, e As EventArgs) Handles TxtIDCard.Leave
        ' A blank or spaces-only entry skips the lookup, so leaving an empty box never touches the
        ' database.
        If Trim(TxtIDCard.Text).Length > 0 Then
            ShowIDCard(TxtIDCard.Text)
        End If
    End Sub

    Private Sub ShowIDCard(ByVal SeekCode As String)
        ' Type 0 uses OleDb, 1 the SQL Server client and 2 MySQL; any other value creates no new
        ' connection or command.
        Select Case myModule.myDatabasetype
            Case 0
                myModule.myConn = New OleDb.OleDbConnection
                myModule.myCmd = New OleDb.OleDbCommand
            Case 1
                myModule.myConn = New SqlClient.SqlConnection
                myModule.myCmd = New SqlClient.SqlCommand
            Case 2
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
                myModule.myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim Mydataset As DataSet
        Dim mySql As String = ""

        Dim mydataread As OleDb.OleDbDataReader
        Dim mydataread2 As SqlClient.SqlDataReader
        Dim mydataread3 As MySql.Data.MySqlClient.MySqlDataReader

        Try
            With myModule.myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With

            ' OleDb binds parameters by position with ?, while the other providers bind by name,
            ' so only the placeholder text changes and the parameter keeps the name @IDCard.
            mySql = "Select * From Arhistory Where IDCard=" & If(myModule.myDatabasetype = 0, "?", "@IDCard") & " "
            With myModule.myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myModule.myConn
                .Parameters.Clear()
                ' The parameter is held as Object and set late-bound, so the same lines work with
                ' whichever provider's command was created above.
                Dim seekParam As Object = .CreateParameter()
                seekParam.ParameterName = "@IDCard"
                seekParam.Value = SeekCode
                .Parameters.Add(seekParam)
                myModule.mySqldr = .ExecuteReader()
            End With
            ' Read is called once, so only the first matching row is used; when nothing matches,
            ' HasRows is false and the three boxes keep their current text.
            myModule.mySqldr.Read()
            If myModule.mySqldr.HasRows = True Then
                TxtIDCard.Text = myModule.mySqldr.Item("IDCard")
                TxtArtitle.Text = myModule.mySqldr.Item("Artitle")
                TxtArname.Text = myModule.mySqldr.Item("Arname")
            End If
            myModule.mySqldr.Close()
            myModule.myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myModule.myConn.Close()
            Exit Sub
        Finally

        End Try

    End Sub

    Private Sub BtnAutorun_Click(sender As Object, e As EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y"
        Rundoc()
        TxtContractno.Focus()
    End Sub
    Private Sub Rundoc()
        Select Case myModule.myDatabasetype
            Case 0
                myModule.myConn = New OleDb.OleDbConnection
                myModule.myCmd = New OleDb.OleDbCommand
            Case 1
                myModule.myConn = New SqlClient.SqlConnection
                myModule.myCmd = New SqlClient.SqlCommand
            Case 2
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
                myModule.myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim Mydataset As DataSet
        Dim mySql As String = ""

        Dim mydataread As OleDb.OleDbDataReader
        Dim mydataread2 As SqlClient.SqlDataReader
        Dim mydataread3 As MySql.Data.MySqlClient.MySqlDataReader

        Try
            With myModule.myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With

            '------------------------Update Run----------------------
            mySql = "Select * From Docno"
            With myModule.myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myModule.myConn
                myModule.mySqldr = .ExecuteReader()
            End With
            myModule.mySqldr.Read()
            If myModule.mySqldr.HasRows = True Then
                ' The number is the Arcarddocref prefix followed by the run counter plus one,
                ' formatted by RunDigit; a stored run of 41 yields 42 after the prefix.
                TxtContractno.Text = myModule.mySqldr.Item("Arcarddocref") & myModule.RunDigit(myModule.mySqldr.Item("Arcarddocrun") + 1)
            End If
            myModule.mySqldr.Close()
            myModule.myConn.Close()
            '------------------------Update Run----------------------
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myModule.myConn.Close()
            Exit Sub
        Finally

        End Try

    End Sub

    Private Sub TxtQuan_Leave(sender As Object, e As EventArgs) Handles TxtQuan.Leave
        ' Price is quantity times amount, for example 3 × 150 = 450; leaving either box recomputes
        ' it with the same formula.
        TxtPrice.Value = TxtQuan.Value * TxtAmount.Value
    End Sub

    Private Sub TxtAmount_Leave(sender As Object, e As EventArgs) Handles TxtAmount.Leave
        TxtPrice.Value = TxtQuan.Value * TxtAmount.Value
    End Sub

    Private Sub BtnAddCard_Click(sender As Object, e As EventArgs) Handles BtnAddCard.Click
        mChkLoop = False
        With GridViewCard
            .AddNewRow()
            ' The item number is the grid's RowCount at this point, taken after the new row was
            ' started.
            .SetFocusedRowCellValue(.Columns("Item"), GridViewCard.RowCount)
            .SetFocusedRowCellValue(.Columns("Dateline"), Date.Now)
            .SetFocusedRowCellValue(.Columns("Totalday"), 0.0)
            .SetFocusedRowCellValue(.Columns("Paymoney"), 0.0)
            .SetFocusedRowCellValue(.Columns("RefNo"), "")
            .SetFocusedRowCellValue(.Columns("Refdoctax"), "")
            .SetFocusedRowCellValue(.Columns("Loan_remain"), 0.0)
            .SetFocusedRowCellValue(.Columns("Interres_remain"), 0.0)
            .SetFocusedRowCellValue(.Columns("Tax_remain"), 0.0)
            .SetFocusedRowCellValue(.Columns("All_remain"), 0.0)
            .SetFocusedRowCellValue(.Columns("Status"), "N")

            ' Starting a second new row ends editing of the prefilled one; deleting the focused
            ' row, now the second, leaves only the prefilled row added.
            .AddNewRow()
            .DeleteRow(.FocusedRowHandle)
        End With
        mChkLoop = True
    End Sub

    Private Sub BtnAddCalitem_Click(sender As Object, e As EventArgs) Handles BtnCalitem.Click
        ' All card calculation is done in CalcCard; this handler only starts it.
        CalcCard()
    End Sub

End Class
