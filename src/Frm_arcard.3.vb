' Prepares the card-detail and security grids for a new entry and sends a save to either the add
' or the edit routine. SetTemp builds the shared connection and adapter in myModule for the
' configured database type. It binds GridControlCard to the Arcarddetail table and
' GridControlSecure to the Arcardsecure table, each filtered on a fixed contract number. It then
' fills the security grid with 24 empty rows. SaveData checks the add and edit flags, and then the
' form's mode, before calling AddData or EditData.
Imports MySql.Data.MySqlClient
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors

Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

    Private Sub SetTemp()
        Dim SQL As String
        Dim iRowCount As Integer
        Dim dstemp1 As DataSet

        mChkLoop = False

        ' Type 0 gives OleDb, 1 gives SQL Server and 2 gives MySQL; any other value keeps the
        ' existing myConn.
        Select Case myModule.myDatabasetype
            Case 0 : myModule.myConn = New OleDb.OleDbConnection()
            Case 1 : myModule.myConn = New System.Data.SqlClient.SqlConnection()
            Case 2 : myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection()
        End Select

        SQL = ""

        Try
            With myModule.myConn
                ' Closes myConn first, because the connection string is reassigned next and myConn
                ' may not have been replaced above.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With

            ' Filters on a fixed contract number, so filling the grid binds it to the table's
            ' columns.
            SQL = "Select * From Arcarddetail  Where Contractno='XXXBlankXXX' "

            Select Case myModule.myDatabasetype
                Case 0 : myModule.myAdapter = New System.Data.OleDb.OleDbDataAdapter
                    myModule.myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(SQL, myModule.myConn)
                Case 1 : myModule.myAdapter = New System.Data.SqlClient.SqlDataAdapter
                    myModule.myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(SQL, myModule.myConn)
                Case 2 : myModule.myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myModule.myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(SQL, myModule.myConn)
            End Select

            ' Each grid gets its own fresh DataSet, so the two tables are not shared.
            dstemp1 = New DataSet
            myModule.myAdapter.Fill(dstemp1, "Arcarddetail")
            GridControlCard.DataSource = dstemp1.Tables("Arcarddetail")

            SQL = "Select * From Arcardsecure  Where Contractno='XXXBlankXXX' "

            Select Case myModule.myDatabasetype
                Case 0 : myModule.myAdapter = New System.Data.OleDb.OleDbDataAdapter
                    myModule.myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(SQL, myModule.myConn)
                Case 1 : myModule.myAdapter = New System.Data.SqlClient.SqlDataAdapter
                    myModule.myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(SQL, myModule.myConn)
                Case 2 : myModule.myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myModule.myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(SQL, myModule.myConn)
            End Select

            dstemp1 = New DataSet
            myModule.myAdapter.Fill(dstemp1, "Arcardsecure")
            GridControlSecure.DataSource = dstemp1.Tables("Arcardsecure")

            ' Runs 24 times (0 to 23). AddNewRow focuses the new row, so the
            ' SetFocusedRowCellValue calls write into that row.
            For iRowCount = 0 To 23
                GridViewSecure.AddNewRow()
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("SecuID"), "")
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secutitle"), "")
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secuname"), "")
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Relations"), "")
            Next
            ' Puts focus back on the top row after the appends.
            GridViewSecure.MoveFirst()

            myModule.myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Also closes the connection on failure, after the message.
            myModule.myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        ' Stops only when both flags are "N". With mCanadd "N" and mCanedit "Y", a form in add
        ' mode still reaches AddData.
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If

        ' Passes the form caption to ChkMode. "A" means add, and any other result means edit.
        If myModule.ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If
    End Sub

End Class
