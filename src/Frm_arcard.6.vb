' Deletes the contract named in TxtContractno, along with its detail and secure rows, after
' releasing the stock item the contract referenced; the print and design buttons pass a mode
' letter to PrintData. DeleteData builds provider objects from myDatabasetype (0 OleDb, 1
' SqlClient, 2 MySQL). It confirms the head row exists before any transaction starts. Then, in one
' ReadCommitted transaction, it resets the linked stock row, deletes the contract rows, writes a
' "D" log entry and commits. The shared form fields myConn, myCmd, mySqldr and myTr carry state
' between these steps.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The button only forwards to DeleteData, which does its own permission, input and
    ''' confirmation checks.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    Private Sub DeleteData()
        Dim mySQL, mrefproduct As String
        Dim i As Integer
        Dim mQuan As Decimal
        Dim mStGroup As String
        Dim mParam As String
        Dim rs_Mysql As MySqlDataReader
        Dim rs_OleDb As OleDbDataReader
        Dim rs_SqlServer As SqlDataReader
        Dim mytrmysql As MySqlTransaction
        Dim mytrolede As OleDbTransaction
        Dim mytrsql As SqlTransaction
        ' These early exits come before the Try block, so the Finally reset of the caption does
        ' not run for them.
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtContractno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        ' For a value other than 0, 1 or 2, no new objects are created and the previous myConn and
        ' myCmd are reused.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        ' OleDb matches parameters by position through "?", while the other two providers match by
        ' name, so "@Param" serves as both the SQL placeholder and the parameter name.
        If myDatabasetype = 0 Then
            mParam = "?"
        Else
            mParam = "@Param"
        End If
        mySQL = ""
        Try
            With myConn
                ' The connection is closed first because ADO.NET does not allow ConnectionString
                ' to be changed on an open connection.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mySQL = "Select * From  Arcardhead Where Contractno=" & mParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue(mParam, TxtContractno.Text)
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first row, and HasRows shows whether any row matched, so a missing
            ' contract exits before a transaction exists.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            ' The reader is closed before the transaction begins because every later command runs
            ' on this same connection.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '  Delete
            mQuan = 0
            mStGroup = ""
            mrefproduct = ""
            ' The head row is read again inside the transaction to take Stgroup and Refproduct for
            ' releasing the stock item.
            mySQL = "Select * From Arcardhead Where Contractno=" & mParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue(mParam, TxtContractno.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mQuan = mySqldr.Item("Quan")
                mStGroup = mySqldr.Item("Stgroup")
                mrefproduct = mySqldr.Item("Refproduct")
            End If
            mySqldr.Close()
            ' Stgroup "1" to "4" picks the Electronic, Car, Property or Other table, matched on
            ' the key held in Refproduct. For example, Stgroup "3" with Refproduct "P7" blanks
            ' Arcardtype and Refproduct and sets Property_stock to 'N' where PropertyID is "P7".
            If Trim(mStGroup).Length > 0 Then
                If mStGroup = "1" Then
                    mySQL = "Update Electronic Set Arcardtype = '',Electronic_stock = 'N',Refproduct='' "
                    mySQL &= "Where Electronic_SN = " & mParam
                End If
                If mStGroup = "2" Then
                    mySQL = "Update Car Set Arcardtype = '',Car_stock = 'N',Refproduct='' "
                    mySQL &= "Where Car_machineno = " & mParam
                End If
                If mStGroup = "3" Then
                    mySQL = "Update Property Set Arcardtype = '',Property_stock = 'N',Refproduct='' "
                    mySQL &= "Where PropertyID = " & mParam
                End If
                If mStGroup = "4" Then
                    mySQL = "Update Other Set Arcardtype = '',Other_stock = 'N',Refproduct='' "
                    mySQL &= "Where OtherID = " & mParam
                End If
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue(mParam, mrefproduct)
                    .ExecuteNonQuery()
                End With
            End If
            ' The head, detail and secure deletes share one transaction, so they are committed or
            ' rolled back together.
            mySQL = "Delete From  Arcardhead  Where Contractno=" & mParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue(mParam, TxtContractno.Text)
                .ExecuteNonQuery()
            End With
            mySQL = "Delete From Arcarddetail "
            mySQL &= "Where Contractno=" & mParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue(mParam, TxtContractno.Text)
                .ExecuteNonQuery()
            End With
            mySQL = "Delete From Arcardsecure "
            mySQL &= "Where Contractno=" & mParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue(mParam, TxtContractno.Text)
                .ExecuteNonQuery()
            End With
            ' The log helper gets the same connection, command and transaction, so the log entry
            ' commits or rolls back with the deletes.
            myCmd.Parameters.Clear()
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Text, Me.Name, TxtContractno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Text, Me.Name, TxtContractno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Text, Me.Name, TxtContractno.Text, "D", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            ' The form fields are cleared only when myClearText is "Y".
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            ' Any failure shows the message and then attempts a rollback, and an error raised by
            ' the rollback itself is swallowed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' This block also runs after the not-found Exit Sub inside Try, so the caption returns
            ' to Add mode on every path that opened the connection.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Print passes "P" and Design passes "D"; PrintData acts on that letter.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

End Class
