' Deletes an Arhistory record chosen by ID card and loads records picked from a seek dialog or
' typed into the ID box. The shared connection, command, reader and transaction in myModule carry
' each database step. A delete runs in a fixed order: check permission and input, confirm with the
' user, open a connection for the configured provider, check the record exists, then delete and
' write the log inside one transaction.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.Utils

Partial Public Class Frm_arhistory
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripDel_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Each guard exits before any database work: the delete permission, a blank ID and the user's
    ''' No answer.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then
            Exit Sub
        End If

        If Trim(TxtIDCard.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show(mDeleteMsg, "Message", _
                                 MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
                                 = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Value 0 selects OleDb, 1 SQL Server and 2 MySQL; any other value leaves the previous
        ' connection and command objects in place.
        Select Case myModule.myDatabasetype
            Case 0
                myModule.myConn = New System.Data.OleDb.OleDbConnection
                myModule.myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myModule.myConn = New System.Data.SqlClient.SqlConnection
                myModule.myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
                myModule.myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySql As String = ""
        ' OleDb matches parameters by position with "?", so the "@IDCard" name added below only
        ' matters for SQL Server and MySQL.
        Dim mIDCardMark As String = If(myModule.myDatabasetype = 0, "?", "@IDCard")

        Try
            With myModule.myConn
                ' The connection is closed first because its ConnectionString cannot be changed
                ' while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With

            mySql = "Select * From  Arhistory Where IDCard=" & mIDCardMark & " "
            With myModule.myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myModule.myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@IDCard", TxtIDCard.Text)
                myModule.mySqldr = .ExecuteReader
            End With
            With myModule.mySqldr
                ' After Read, HasRows reports whether any row matched. The reader is closed before
                ' the delete because an open reader on this connection would block the next
                ' command.
                .Read()
                If .HasRows = False Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    .Close()
                    myModule.myConn.Close()
                    Exit Sub
                End If
                .Close()
            End With

            ' The delete and its log entry share this transaction, so they commit or fail
            ' together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mySql = "Delete From Arhistory "
            mySql = mySql & "Where IDCard=" & mIDCardMark & " "

            With myModule.myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myModule.myConn
                .Transaction = myModule.myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@IDCard", TxtIDCard.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' The log row uses action "D" and the same connection, command and transaction as the
            ' delete.
            Select Case myModule.myDatabasetype
                Case 0
                    myModule.SaveLogAccess(Me.Text, Me.Name, TxtIDCard.Text, "D", "", myModule.myConn, myModule.myCmd, myModule.myTr)
                Case 1
                    myModule.SaveLogSQLServer(Me.Text, Me.Name, TxtIDCard.Text, "D", "", myModule.myConn, myModule.myCmd, myModule.myTr)
                Case 2
                    myModule.SaveLogMySQL(Me.Text, Me.Name, TxtIDCard.Text, "D", "", myModule.myConn, myModule.myCmd, myModule.myTr)
            End Select

            myTr.Commit()
            myModule.myConn.Close()

            If myModule.myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Errors from the rollback itself are swallowed, so the original error is the only
            ' message shown, including when the failure came before a transaction began.
            Try
                myModule.myTr.Rollback()
            Catch
            End Try
            Exit Sub
        Finally
            ' Finally also runs after the not-found Exit Sub, so the title always returns to Add
            ' mode and the connection is always closed.
            Me.Text = myModule.SetMode(mFormtext, "Add")
            myModule.myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The modal seek dialog returns its choice through myFormParameterStrA, and a non-blank value
    ''' is loaded.
    ''' </summary>
    Private Sub BtnSeek_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekIDCard.Click
        Dim mForm As New Frm_seekarhistory

        mForm.Location = New Point(129, 101)
        mForm.ShowDialog(Me)

        If Trim(myModule.myFormParameterStrA).Length > 0 Then
            ShowArhistory(myModule.myFormParameterStrA)
        End If

        TxtIDCard.Focus()
    End Sub

    Private Sub TxtIDCard_Leave(sender As System.Object, e As System.EventArgs) Handles TxtIDCard.Leave
        ' Whitespace-only text passes this length check, unlike the trimmed check in DeleteData.
        If TxtIDCard.Text.Length > 0 Then
            ShowArhistory(TxtIDCard.Text)
        End If
    End Sub

End Class
