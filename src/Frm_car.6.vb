' Deletes the car whose machine number is in TxtCar_machineno, along with its rows in Carpicture,
' Caraccs and CarOwn, and writes a delete log entry, all in one transaction. It also sends the
' print and design toolbar clicks to PrintData. The delete runs in a fixed order: permission
' check, input check, user confirmation, a provider-specific connection, an existence check, then
' the deletes and the log write. Connection, command, reader and transaction are held in myConn,
' myCmd, mySqldr and myTr rather than in locals.
Imports System.Data.OleDb
Imports System.Math
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic

Partial Public Class Frm_car
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    Private Sub DeleteData()
        Dim myLog As String
        ' Without delete permission the method stops silently, with no message shown.
        If mCandelete = "N" Then
            Exit Sub
        End If
        ' A machine number of only spaces counts as empty, but the queries below use the untrimmed
        ' text.
        If Trim(TxtCar_machineno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        ' 0 picks OLE DB, 1 SQL Server and 2 MySQL; the same switch is repeated below to pick the
        ' matching log routine.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        myLog = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myLog = "Select * From  Car Where Car_machineno=@Car_machineno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myLog
                .Connection = myConn
                .Parameters.Clear()
                ' This parameter stays on myCmd through all four deletes, which each reuse
                ' @Car_machineno. It is cleared only after the last delete.
                .Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' If no car is found, the method exits before any transaction starts, but the Finally
            ' block still resets the title.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before the transaction begins and the connection is reused
            ' for other commands.
            mySqldr.Close()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myLog = "Delete From Car "
            myLog = myLog & "Where Car_machineno=@Car_machineno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myLog
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myLog = "Delete From Carpicture "
            myLog = myLog & "Where Car_machineno=@Car_machineno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myLog
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myLog = "Delete From Caraccs "
            myLog = myLog & "Where Car_machineno=@Car_machineno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myLog
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myLog = "Delete From CarOwn "
            myLog = myLog & "Where Car_machineno=@Car_machineno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myLog
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                ' Clearing the parameters hands the log routine a command with no leftover
                ' machine-number parameter.
                .Parameters.Clear()
            End With

            ' The log entry, marked "D", is written inside the same transaction, so it commits or
            ' rolls back together with the deletes.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtCar_machineno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtCar_machineno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtCar_machineno.Text, "D", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            myConn.Close()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback is wrapped because a failure before BeginTransaction leaves no
            ' transaction begun here to roll back. Any error from it is ignored.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            ' The title is reset to Add mode on every exit, whether success, not found or error.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Print and design both go through PrintData and differ only in the mode letter passed.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")

    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

End Class
