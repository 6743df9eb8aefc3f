' Deletes the credit contract whose number is in TxtContractno, after a permission check and a
' Yes/No confirmation, and releases the stock item the contract referenced. DeleteData creates
' connection and command objects for the provider chosen by myDatabasetype and confirms the head
' row exists. Inside one read-committed transaction it then reads the head row, resets the linked
' product row, deletes the head, detail, secure and interest rows, and writes a "D" log entry
' before committing. SqlParam and AddSqlParam supply the single placeholder and value that each
' statement uses on the shared myCmd. The print and design buttons pass a mode letter to
' PrintData.
Imports MySql.Data.MySqlClient


Partial Public Class Frm_arcredit
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    Private Function SqlParam() As String
        If myDatabasetype = 0 Then Return "?"
        Return "@p"
    End Function

    Private Sub AddSqlParam(ByVal value As Object)
        Dim prm As Object = myCmd.CreateParameter()
        prm.ParameterName = "@p"
        prm.Value = value
        myCmd.Parameters.Clear()
        myCmd.Parameters.Add(prm)
    End Sub

    Private Sub DeleteData()

        ' Without delete rights the method exits silently, with no message.
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtContractno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        ' There is no Case Else, so any other type leaves the previous myConn and myCmd in place.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim SqlStr As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' This existence check runs before any transaction starts. On a miss the method shows
            ' a message, closes the connection and returns, and the Finally block still runs.
            SqlStr = "Select * From  Arcredithead Where Contractno=" & SqlParam() & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                AddSqlParam(TxtContractno.Text)
                mySqldr = .ExecuteReader
            End With

            ' The result of Read is ignored, and HasRows alone decides whether the contract
            ' exists.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close() : Exit Sub
            Else
                mySqldr.Close()
            End If

            'Start Transection
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            Dim Quan As Decimal = 0
            Dim Stgroup As String = ""
            Dim Refproduct As String = ""

            ' The same row is read again, now inside the transaction. Once a transaction is
            ' pending, the command's Transaction must be set on every statement.
            SqlStr = "Select * From Arcredithead Where Contractno=" & SqlParam()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = myTr
                AddSqlParam(TxtContractno.Text)
                mySqldr = .ExecuteReader
            End With


            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Each value is converted implicitly. A null column fails conversion, so execution
                ' jumps to the Catch block and the transaction is rolled back.
                Quan = mySqldr.Item("Quan")
                Stgroup = mySqldr.Item("Stgroup")
                Refproduct = mySqldr.Item("Refproduct")
            End If
            mySqldr.Close()

            ' Stgroup "1" to "4" selects the Electronic, Car, Property or Other table, and
            ' Refproduct is matched against that table's key column. The row's Arcardtype and
            ' Refproduct are blanked and its stock flag is set to 'N'.
            If Trim(Stgroup).Length > 0 Then
                If Stgroup = "1" Then
                    SqlStr = "Update Electronic Set Arcardtype = '',Electronic_stock = 'N',Refproduct='' "
                    SqlStr = SqlStr & "Where Electronic_SN = " & SqlParam()
                End If
                If Stgroup = "2" Then
                    SqlStr = "Update Car Set Arcardtype = '',Car_stock = 'N',Refproduct='' "
                    SqlStr = SqlStr & "Where Car_machineno = " & SqlParam()
                End If
                If Stgroup = "3" Then
                    SqlStr = "Update Property Set Arcardtype = '',Property_stock = 'N',Refproduct='' "
                    SqlStr = SqlStr & "Where PropertyID = " & SqlParam()
                End If
                If Stgroup = "4" Then
                    SqlStr = "Update Other Set Arcardtype = '',Other_stock = 'N',Refproduct='' "
                    SqlStr = SqlStr & "Where OtherID = " & SqlParam()
                End If

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlStr
                    .Connection = myConn
                    .Transaction = myTr
                    AddSqlParam(Refproduct)
                    .ExecuteNonQuery()
                End With

            End If

            ' The four deletes run in the same transaction, so if any one fails, all of them and
            ' the stock reset are undone together.
            SqlStr = "Delete From  Arcredithead  Where Contractno=" & SqlParam() & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = myTr
                AddSqlParam(TxtContractno.Text)
                .ExecuteNonQuery()
            End With

            SqlStr = "Delete From Arcreditdetail "
            SqlStr = SqlStr & "Where Contractno=" & SqlParam() & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = myTr
                AddSqlParam(TxtContractno.Text)
                .ExecuteNonQuery()
            End With

            SqlStr = "Delete From Arcreditsecure "
            SqlStr = SqlStr & "Where Contractno=" & SqlParam() & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = myTr
                AddSqlParam(TxtContractno.Text)
                .ExecuteNonQuery()
            End With

            SqlStr = "Delete From Arcreditinterest "
            SqlStr = SqlStr & "Where Contractno=" & SqlParam() & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = myTr
                AddSqlParam(TxtContractno.Text)
                .ExecuteNonQuery()
            End With

            ' This clears the contract-number parameter left on myCmd, so it cannot bind into the
            ' log routine's own statements on the same command and transaction.
            myCmd.Parameters.Clear()
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, Me.TxtContractno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, Me.TxtContractno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, Me.TxtContractno.Text, "D", "", myConn, myCmd, myTr)
            End Select

            'Commit Transection
            myTr.Commit()
            myConn.Close()

            ' The form's fields are cleared only when myClearText is "Y".
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Errors from Rollback are swallowed. This covers failures raised before
            ' BeginTransaction, when myTr is Nothing or belongs to an earlier connection.
            Try
                'Roll Back Transection
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' This runs on every exit path, including the early Exit Sub after the not-found
            ' check, and returns the caption to Add mode.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        ' "P" is passed for print and "D" for design.
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

End Class
