' Deletes the property whose ID is in the form's text box, along with its picture rows and an
' audit log entry, and loads a property when the ID box loses focus or the search dialog closes.
' DeleteData checks the delete permission, asks for confirmation, and builds a connection and
' command for the provider chosen by myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL). It confirms
' that the row exists, then runs both deletes and the log write inside one transaction. After the
' search dialog closes, the shared myFormParameterStrA field supplies the ID to load.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Data.OleDb


Partial Public Class Frm_property
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    Private Sub DeleteData()
        Dim mysql As String
        Dim myadapter As OleDbDataReader
        Dim myadaptera As SqlDataReader
        Dim myadapterb As MySqlDataReader
        Dim myTran As OleDbTransaction
        Dim myTransSQL As SqlTransaction
        Dim myTranmysql As MySqlTransaction
        Dim ex As Exception
        Dim mParam As String

        ' A value of "N" cancels silently, with no message to the user.
        If mCandelete = "N" Then
            Exit Sub
        End If
        If Trim(TxtPropertyID.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
            = Windows.Forms.DialogResult.No Then Exit Sub
        ' For any other value, no new objects are created, so myConn and myCmd keep whatever they
        ' last held.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mysql = ""
        ' OleDb binds "?" placeholders by position and ignores parameter names. SQL Server and
        ' MySQL match the "@PropertyID" name, so every provider gets the same AddWithValue call.
        If myDatabasetype = 0 Then
            mParam = "?"
        Else
            mParam = "@PropertyID"
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mysql = "Select * From  Property Where  PropertyID=" & mParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@PropertyID", TxtPropertyID.Text)
                mySqldr = .ExecuteReader
                .Parameters.Clear()
            End With
            ' HasRows reports whether the result has any rows, whatever Read returned.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before the transaction starts and the command runs again
            ' on the same connection.
            mySqldr.Close()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The Property row and its Propertypicture rows are deleted in the same transaction,
            ' so a failure in either rolls back both.
            mysql = "Delete From Property "
            mysql = mysql & "Where PropertyID=" & mParam & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@PropertyID", TxtPropertyID.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            mysql = "Delete From Propertypicture "
            mysql = mysql & "Where PropertyID=" & mParam & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@PropertyID", TxtPropertyID.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' The log writer is given the same connection, command and transaction, so the "D"
            ' entry commits or rolls back with the deletes.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtPropertyID.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtPropertyID.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtPropertyID.Text, "D", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            myConn.Close()

            If myClearText = "Y" Then ClearText()
        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback errors are swallowed. This covers a failure before BeginTransaction, when
            ' there is no open transaction to roll back.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            ' This also runs after the not-found exit inside the Try, so the title returns to Add
            ' mode there too.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub

    Private Sub BtnSeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekProperty.Click
        Dim myform As New Frm_seekproperty
        myform.Location = New System.Drawing.Point(129, 101)
        myform.ShowDialog(Me)
        ' A blank value after the dialog closes means nothing is loaded.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowProperty(myFormParameterStrA)
        End If
        TxtPropertyID.Focus()
    End Sub

    Private Sub TxtPropertyID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPropertyID.Leave
        ' The text is not trimmed here, so an ID of only spaces still triggers a lookup, unlike
        ' the trimmed check in DeleteData.
        If TxtPropertyID.Text.Length > 0 Then
            ShowProperty(TxtPropertyID.Text)
        End If
    End Sub
End Class
