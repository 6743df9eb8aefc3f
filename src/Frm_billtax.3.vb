' Fills the detail grid and routes saving. SetTemp loads Billtaxdetail rows whose Docno is 'Blank'
' into GridControlDetail, using a connection and adapter that match myDatabasetype; SaveData hands
' saving to AddData or EditData.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form

    Private Sub SetTemp()
        ' mChkLoop stays False while the grid loads, and Finally sets it back to True whether
        ' loading succeeds or fails.
        mChkLoop = False
        Select Case myDatabasetype
            Case DatabaseType.Ado
                myConn = New OleDb.OleDbConnection
            Case DatabaseType.Sql
                myConn = New SqlClient.SqlConnection
            Case DatabaseType.MySql
                myConn = New MySqlConnection
        End Select

        Dim cSql As String = ""
        Dim cDs As DataSet

        Try
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' Fill builds the table's columns even when no row matches, so the grid still gets its
            ' columns.
            cSql = "Select * From Billtaxdetail  Where Docno='Blank'"
            Select Case myDatabasetype
                Case DatabaseType.Ado
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(cSql, myConn)
                Case DatabaseType.Sql
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(cSql, myConn)
                Case DatabaseType.MySql
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(cSql, myConn)
            End Select

            cDs = New DataSet
            myAdapter.Fill(cDs, "Billtaxdetail")

            GridControlDetail.DataSource = cDs.Tables("Billtaxdetail")

            myConn.Close()

        Catch ex As Exception
            ' A failure before binding leaves the grid's earlier data source in place.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub


    Private Sub SaveData()
        ' Saving stops only when both rights are "N"; with either one, the mode alone decides
        ' which save runs.
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If

        ' ChkMode is given the form's caption; a result of "A" adds, and any other result edits.
        If myModule.ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If

    End Sub

End Class
