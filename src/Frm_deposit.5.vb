' Deletes a deposit contract from whichever backend myDatabasetype selects, and loads card records
' by contract number. DeleteData builds a connection and command for the matching provider and
' confirms a Deposithead row exists. It then deletes from Deposithead, Depositdetail and
' Depositref and writes a log row, all in one transaction that is committed only if every step
' succeeds. The seek button opens a search dialog chosen by the card-type combo and loads the
' value left in myFormParameterStrA. Leaving the contract box loads the card directly.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_deposit
    Inherits System.Windows.Forms.Form

    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        If myDatabasetype = 0 Then
            myConn = New OleDbConnection
            myCmd = New OleDbCommand
        ElseIf myDatabasetype = 1 Then
            myConn = New SqlConnection
            myCmd = New SqlCommand
        ElseIf myDatabasetype = 2 Then
            myConn = New MySql.Data.MySqlClient.MySqlConnection
            myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End If
        Dim strDelete As String = ""
        ' OleDb uses positional "?" placeholders, while SqlClient and MySQL use named ones, so the
        ' same parameter named "@Contractno" works for all three.
        Dim strParam As String = If(myDatabasetype = 0, "?", "@Contractno")
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If TxtContractno.Text.Length = 0 Then
                MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

            With myCmd
                ' This single parameter serves the existence check and all three deletes, because
                ' each statement has exactly one placeholder.
                .Parameters.Clear()
                Dim myParam As Object = .CreateParameter()
                myParam.ParameterName = "@Contractno"
                myParam.Value = TxtContractno.Text
                .Parameters.Add(myParam)
            End With

            strDelete = "Select * From Deposithead  Where Contractno=" & strParam & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strDelete
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With

            mySqldr.Read()
            ' If the contract has no header row, the user is warned and nothing is deleted.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The reader must be closed before other commands run on the same connection.
            mySqldr.Close()

            ' Because the three deletes and the log write share this transaction, an exception
            ' before Commit rolls all of them back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            strDelete = "Delete From  Deposithead  Where Contractno=" & strParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strDelete
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            strDelete = "Delete From Depositdetail "
            strDelete = strDelete & "Where Contractno=" & strParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strDelete
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            strDelete = "Delete From Depositref "
            strDelete = strDelete & "Where Contractno=" & strParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strDelete
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' The parameter collection is emptied so the log helper starts without the contract
            ' parameter.
            myCmd.Parameters.Clear()
            ' The log helper receives the same connection, command and transaction, so its row
            ' commits or rolls back with the deletes.
            If myDatabasetype = 0 Then
                SaveLogAccess(Me.Text, Me.Name, TxtContractno.Text, "D", "", myConn, myCmd, myTr)
            ElseIf myDatabasetype = 1 Then
                SaveLogSQLServer(Me.Text, Me.Name, TxtContractno.Text, "D", "", myConn, myCmd, myTr)
            ElseIf myDatabasetype = 2 Then
                SaveLogMySQL(Me.Text, Me.Name, TxtContractno.Text, "D", "", myConn, myCmd, myTr)
            End If
            myTr.Commit()
            myConn.Close()

            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback has its own Try so that an error while rolling back is swallowed after the
            ' original message has been shown.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Finally also runs on the early Exit Sub paths, so the title is reset to add mode and
            ' the connection is closed on every exit.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCard.Click
        ' Index 0 searches cards and index 1 searches credits; any other index only refocuses the
        ' contract box.
        If ComboCardtype.SelectedIndex = 0 Then
            Dim myFrm As New Frm_seekarcard
            myFrm.Location = New Point(129, 101)
            myFrm.ShowDialog(Me)
            ' ShowDialog blocks until the search form closes, and then myFormParameterStrA is
            ' passed to the loader.
            Call ShowArcard(myFormParameterStrA)
        ElseIf ComboCardtype.SelectedIndex = 1 Then
            Dim myFrm As New Frm_seekarcredit
            myFrm.Location = New Point(129, 101)
            myFrm.ShowDialog(Me)
            Call ShowArcredit(myFormParameterStrA)
        End If
        TxtContractno.Focus()
    End Sub

    Private Sub TxtContractno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtContractno.Leave
        ' Blank or whitespace-only input is ignored; otherwise the untrimmed text goes to
        ' ShowArcard whatever card type is selected.
        If Trim(TxtContractno.Text).Length > 0 Then Call ShowArcard(TxtContractno.Text)
    End Sub

End Class
