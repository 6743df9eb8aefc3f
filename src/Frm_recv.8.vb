' Deletes a receive document, then recomputes the vehicle registration record's reference
' document, location and status for each vehicle machine number on the document's detail lines.
' The same flow runs against OLE DB, SQL Server or MySQL, chosen by myDatabasetype (0, 1 or 2). It
' works through the shared form-level connection, command, adapter, reader and transaction fields.
' QuoteSql escapes every value that is spliced into the SQL text. The header and detail deletes,
' the registration updates and the deletion log entry all run in one ReadCommitted transaction,
' which is committed only at the end and rolled back on any exception.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class Frm_recv
    Inherits Form

#Region "Function"
    ''' <summary>
    ''' Produces literal content without the surrounding quotes, and Nothing or DBNull yields an
    ''' empty string. For MySQL (type 2) backslashes are doubled first because MySQL treats them as
    ''' escapes. Single quotes are then doubled for every backend, so O'Neil becomes O''Neil.
    ''' </summary>
    Private Function QuoteSql(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Dim result As String = CStr(value)
        If myDatabasetype = 2 Then result = result.Replace("\", "\\")
        Return result.Replace("'", "''")
    End Function

    Private Sub DeleteData()
        ' These three early exits come before the Try, so the Finally that resets the form title
        ' does not run for them.
        If mCandelete = "N" Then
            Exit Sub
        End If
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' New provider objects are created on each call, and the connection, command and adapter
        ' types must all match the selected backend.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim strSql As String
        Dim i As Integer
        strSql = ""
        Dim mydatasetdt As DataSet
        Dim mydatasetdtcheck As DataSet
        Dim mRefindoc As String
        Dim m1Docno As String
        Dim m1Locationcode As String
        Dim m1Locationdes As String
        Dim myRow As DataRow
        Dim m2Locationcode As String
        Dim m2Locationdes As String
        Dim mystatus As String
        Dim mydatatable2 As DataTable

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Read followed by HasRows tells whether the header exists. The Exit Sub in the
            ' not-found branch is inside the Try, so Finally still closes the connection and
            ' resets the title.
            strSql = "Select * From  Recvhead Where Docno='" & QuoteSql(TxtDocno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            ' The detail lines are loaded into memory before the transaction and before the
            ' deletes, because the loop below needs their machine numbers after those rows are
            ' gone.
            strSql = "Select * From Recvdetail Where Docno='" & QuoteSql(TxtDocno.Text) & "' Order By Item"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(strSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(strSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
            End Select
            mydatasetdt = New DataSet
            myAdapter.Fill(mydatasetdt, "Recvdetail")
            ' Once the transaction is open, every command on this connection is given myTr. That
            ' is also why each adapter command inside the loop is built with myTr.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            strSql = "Delete From Recvhead "
            strSql = strSql & "Where Docno='" & QuoteSql(TxtDocno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' Header and detail deletes are undone together if any later step throws.
            strSql = "Delete From Recvdetail "
            strSql = strSql & "Where Docno='" & QuoteSql(TxtDocno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' Each detail line is processed on its own, so a machine number that appears on two
            ' lines is simply recomputed twice.
            For i = 0 To mydatasetdt.Tables("Recvdetail").Rows.Count - 1

                ' View_open rows for this machine seed a table whose columns come from that view's
                ' schema. The View_recv rows added below must map onto the same column names, or
                ' setting an item throws and the whole delete rolls back. These reads run after
                ' the deletes on the same transaction.
                strSql = "Select * From View_open Where Vehicle_machineno='" & QuoteSql(mydatasetdt.Tables("Recvdetail").Rows(i).Item("Vehicle_machineno")) & "' "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(strSql, myConn, myTr)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(strSql, myConn, myTr)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn, myTr)
                End Select
                mydatasetdtcheck = New DataSet
                myAdapter.Fill(mydatasetdtcheck, "Vehicleregdetail")

                strSql = "Select * From  View_recv Where Vehicle_machineno='" & QuoteSql(mydatasetdt.Tables("Recvdetail").Rows(i).Item("Vehicle_machineno")) & "' "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                ' Each receive row is tagged with Opentype "Frm_recv". After sorting, that tag
                ' shows whether the latest entry came from a receive or from View_open.
                Do While mySqldr.Read
                    myRow = mydatasetdtcheck.Tables("Vehicleregdetail").NewRow
                    myRow.Item("Docno") = mySqldr.Item("Docno")
                    myRow.Item("Days") = mySqldr.Item("Days")
                    myRow.Item("Times") = mySqldr.Item("Times")
                    myRow.Item("Reasoncode") = mySqldr.Item("Reasoncode")
                    myRow.Item("Reasondes") = mySqldr.Item("Reasondes")
                    myRow.Item("Opentype") = "Frm_recv"
                    myRow.Item("Opencode") = mySqldr.Item("Recvcode")
                    myRow.Item("Openname") = mySqldr.Item("Recvname")
                    myRow.Item("Totalall") = mySqldr.Item("Totalall")
                    myRow.Item("Comments") = mySqldr.Item("Comments")
                    myRow.Item("Usercode") = mySqldr.Item("Usercode")
                    myRow.Item("Username") = mySqldr.Item("Username")
                    myRow.Item("Vehicle_regno") = mySqldr.Item("Vehicle_regno")
                    myRow.Item("Vehicle_machineno") = mySqldr.Item("Vehicle_machineno")
                    myRow.Item("Vehicle_code") = mySqldr.Item("Vehicle_code")
                    myRow.Item("Vehicle_part") = mySqldr.Item("Vehicle_part")
                    myRow.Item("Vehicle_brandcode") = mySqldr.Item("Vehicle_brandcode")
                    myRow.Item("Vehicle_brand") = mySqldr.Item("Vehicle_brand")
                    myRow.Item("Vehicle_model") = mySqldr.Item("Vehicle_model")
                    myRow.Item("Refproduct") = mySqldr.Item("Refproduct")
                    myRow.Item("ARCardtype") = mySqldr.Item("ARCardtype")
                    myRow.Item("Vehicle_ownername") = mySqldr.Item("Vehicle_ownername")
                    myRow.Item("Vehicle_ownerreg") = mySqldr.Item("Vehicle_ownerreg")
                    myRow.Item("Vehicle_occupant") = mySqldr.Item("Vehicle_occupant")
                    myRow.Item("Vehicle_occupantreg") = mySqldr.Item("Vehicle_occupantreg")
                    myRow.Item("Locationcode") = mySqldr.Item("Locationcode")
                    myRow.Item("Locationdes") = mySqldr.Item("Locationdes")
                    myRow.Item("Closeacc") = "Frm_recv"
                    myRow.Item("Amount") = mySqldr.Item("Amount")
                    mydatasetdtcheck.Tables("Vehicleregdetail").Rows.Add(myRow)
                Loop
                mySqldr.Close()
                ' Sorting by Days and then Docno, both descending, puts the latest entry at row 0
                ' of the copied table. For example, rows with Days 3 and 7 put the 7 first, and
                ' rows with equal Days fall back to the larger Docno.
                mydatasetdtcheck.Tables("Vehicleregdetail").DefaultView.Sort = "Days DESC,Docno DESC"
                mydatatable2 = mydatasetdtcheck.Tables("Vehicleregdetail").DefaultView.ToTable("Vehicleregdetail")
                mRefindoc = ""
                m1Docno = ""
                m1Locationcode = ""
                m1Locationdes = ""
                m2Locationcode = ""
                m2Locationdes = ""
                ' Status defaults to "O" and becomes "I" only when row 0 is a receive row. With no
                ' rows at all, status stays "O" and the m1 location stays empty.
                mystatus = "O"
                If mydatatable2.Rows.Count > 0 Then
                    m1Docno = mydatatable2.Rows(0).Item("Docno")
                    m1Locationcode = mydatatable2.Rows(0).Item("Locationcode")
                    m1Locationdes = mydatatable2.Rows(0).Item("Locationdes")
                    If mydatatable2.Rows(0).Item("Opentype") = "Frm_recv" Then
                        mystatus = "I"
                    End If
                End If
                ' Recomputation happens only when a registration for this machine references the
                ' document being deleted. The updates below, however, target every Vehiclereg row
                ' with that machine number.
                strSql = "Select * From  Vehiclereg Where Vehicle_machineno='" & QuoteSql(mydatasetdt.Tables("Recvdetail").Rows(i).Item("Vehicle_machineno")) & "' "
                strSql = strSql & " And Refindoc='" & QuoteSql(TxtDocno.Text) & "' "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' The previous reader is closed before the next query is run on the same
                    ' connection.
                    mySqldr.Close()

                    ' The newest receive still visible for the machine, by the same ordering,
                    ' becomes the new reference document and supplies the m2 location.
                    strSql = "Select * From  View_recv Where Vehicle_machineno='" & QuoteSql(mydatasetdt.Tables("Recvdetail").Rows(i).Item("Vehicle_machineno")) & "' "
                    strSql = strSql & " Order by Days DESC,Docno DESC "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mRefindoc = mySqldr.Item("Docno")
                        m2Locationcode = mySqldr.Item("Locationcode")
                        m2Locationdes = mySqldr.Item("Locationdes")
                    End If
                    mySqldr.Close()

                    ' When a receive remains, status "O" takes its location from row 0 of the
                    ' merged table, while status "I" takes it from the newest receive row.
                    If mRefindoc <> "" Then
                        strSql = "Update Vehiclereg Set "
                        strSql = strSql & "Refindoc='" & QuoteSql(mRefindoc) & "',"
                        If mystatus = "O" Then
                            strSql = strSql & "Locationcode='" & QuoteSql(m1Locationcode) & "',"
                            strSql = strSql & "Locationdes='" & QuoteSql(m1Locationdes) & "',"
                        Else
                            strSql = strSql & "Locationcode='" & QuoteSql(m2Locationcode) & "',"
                            strSql = strSql & "Locationdes='" & QuoteSql(m2Locationdes) & "',"
                        End If
                        ' mystatus can only be "O" or "I", so it is concatenated without QuoteSql.
                        strSql = strSql & "Status='" & mystatus & "' "

                        strSql = strSql & " Where Vehicle_machineno ='" & QuoteSql(mydatasetdt.Tables("Recvdetail").Rows(i).Item("Vehicle_machineno")) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    Else
                        ' When no receive remains, the reference is cleared. The location is
                        ' overwritten only for status "O", and it becomes empty strings if the
                        ' merged table had no rows.
                        strSql = "Update Vehiclereg Set "
                        strSql = strSql & "Refindoc='',"
                        If mystatus = "O" Then
                            strSql = strSql & "Locationcode='" & QuoteSql(m1Locationcode) & "',"
                            strSql = strSql & "Locationdes='" & QuoteSql(m1Locationdes) & "',"
                        End If
                        strSql = strSql & "Status='" & mystatus & "' "

                        strSql = strSql & " Where Vehicle_machineno ='" & QuoteSql(mydatasetdt.Tables("Recvdetail").Rows(i).Item("Vehicle_machineno")) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With

                    End If
                End If
                ' This close covers the path where the Vehiclereg lookup found nothing; on the
                ' other path the reader was already closed above.
                mySqldr.Close()

            Next
            ' The log entry with action "D" is written through the same connection and
            ' transaction, so it commits or rolls back together with the delete.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()

            myConn.Close()
            ClearText()
            ' After a successful commit the form is cleared and mChkrundoc is reset to "N".
            mChkrundoc = "N"
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback has its own Try with an empty Catch. If the failure happened before
            ' BeginTransaction, or the transaction can no longer be rolled back, that second error
            ' is swallowed and only the first message is shown.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' This runs on success, on failure and on the not-found exit, returning the title to
            ' Add mode and closing the connection. Calling Close on an already closed connection
            ' does nothing.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub
#End Region

End Class
