' Binds the detail grid to the Billtaxdetail table's columns, and sends Save clicks to adding a
' record. It picks OleDb, SqlClient or MySql classes from myModule.myDatabasetype and replaces the
' shared connection and adapter on myModule each time. While the load runs, mChkLoop is False; the
' Finally block sets it back to True.
Partial Public Class Frm_billtaxcalc
    Inherits System.Windows.Forms.Form


    Private Sub SetTempDetail()
        mChkLoop = False
        Select Case myModule.myDatabasetype
            Case DatabaseTypeX.Access
                myModule.myConn = New OleDb.OleDbConnection
            Case DatabaseTypeX.MsSql2k
                myModule.myConn = New SqlClient.SqlConnection
            Case DatabaseTypeX.MySql
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mySqlStr As String = ""
        Try
            With myModule.myConn
                ' The connection string can only be set on a closed connection, so any open
                ' connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With

            mySqlStr = "Select * From Billtaxdetail  Where Docno='XXXBlankXXX'"
            Select Case myModule.myDatabasetype
                Case DatabaseTypeX.Access
                    myModule.myAdapter = New OleDb.OleDbDataAdapter
                    myModule.myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myModule.myConn)
                Case DatabaseTypeX.MsSql2k
                    myModule.myAdapter = New SqlClient.SqlDataAdapter
                    myModule.myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myModule.myConn)
                Case DatabaseTypeX.MySql
                    myModule.myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myModule.myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlStr, myModule.myConn)
            End Select

            Dim mydataset As New DataSet
            ' Fill creates the Billtaxdetail table with all its columns even when the Where clause
            ' matches no rows, so the grid still gets a bound table.
            myModule.myAdapter.Fill(mydataset, "Billtaxdetail")

            GridControlDetail.DataSource = mydataset.Tables("Billtaxdetail")
            myModule.myConn.Close()
            ' Return still runs the Finally block, which resets mChkLoop and calls Close again; a
            ' second Close does no harm.
            Return
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            mChkLoop = True
            myModule.myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub


    Private Sub SaveData()
        ' When both permission flags are "N", the empty branch does nothing. Otherwise AddData
        ' runs only when ChkMode gives "A" for the form caption; any other mode saves nothing.
        If mCanadd = "N" And mCanedit = "N" Then

        ElseIf myModule.ChkMode(Me.Text) = "A" Then
            Call AddData()
        End If
    End Sub
End Class
