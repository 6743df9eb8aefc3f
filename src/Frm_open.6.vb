' Saves a new open document and its vehicle lines as one database transaction. AddData checks the
' header fields and the grid, then opens a connection for the configured provider. It rejects a
' document number that already exists and can generate the next running number. It then inserts
' the Openhead row, one Opendetail row per grid line with a machine number, updates the matching
' Vehiclereg rows, and writes a log entry before committing. AddData and AddParam share the form's
' myCmd: AddParam adds parameters to that command, so each statement clears Parameters before its
' text is built, or stale values and names would be carried over.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports DevExpress.XtraGrid.Views.Base
Partial Public Class Frm_open
    Inherits Form
#Region "Add Data"
    Private Sub AddData()
        Dim mOpenItemCount As Integer
        Dim mSql As String
        Dim mDocDateTo As Integer
        Dim mDocDateFrom As Integer
        Dim mSqlDrDocment As OleDb.OleDbDataReader
        Dim mMyTrDocument As OleDb.OleDbTransaction
        Dim mSqlDrDocmentS As SqlClient.SqlDataReader
        Dim mMyTrDocumentS As SqlClient.SqlTransaction
        Dim mSqlDrDocmentM As MySqlDataReader
        Dim mMyTrDocumentM As MySqlTransaction
        Dim mRunDocDig As Integer
        ' A form-level add permission of "N" stops the save before any prompt or database work.
        If mCanadd = "N" Then Exit Sub
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Trim(TxtReasoncode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Trim(TxtOpencode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg4, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub

        End If

        'เช็ครายการ
        mOpenItemCount = 0
        GridView.MoveFirst()
        ' The loop walks rows by moving the grid focus and reading the focused row. It stops at
        ' the first row that has a machine number and resets the count, so the save is rejected
        ' only when no row has one. Rows "", "A1", "" count 1, then reset to 0 at "A1", and the
        ' save passes.
        For i As Integer = 0 To GridView.RowCount - 1
            If GridView.GetFocusedRowCellValue("Vehicle_machineno") = "" Then
                mOpenItemCount = mOpenItemCount + 1
            Else
                mOpenItemCount = 0
                Exit For

            End If
            GridView.MoveNext()
        Next
        ' Focus returns to the first row. A grid with no rows never enters the loop and leaves the
        ' count at 0, so it needs its own check below.
        GridView.MoveFirst()
        If mOpenItemCount > 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        ElseIf GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        ' myConn and myCmd are form fields typed for the chosen provider, 0 OleDb, 1 SQL Server, 2
        ' MySQL. AddParam reads the same value to pick its placeholder style.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand

        End Select
        mSql = ""
        Try
            With myConn
                ' ConnectionString cannot be changed while the connection is open, so a connection
                ' left open is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every read and write below runs on this transaction so the header, details, vehicle
            ' updates, counter and log commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myCmd.Parameters.Clear()
            mSql = "Select * From  Openhead Where Docno=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' HasRows is true if the query matched any row, so a typed document number that
            ' already exists is refused. Exit Sub still runs the Finally block, which closes the
            ' connection and drops the open transaction.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            'เอกสาร
            If myRunDoc = "Y" Then
                ' Numbers are generated only when both the global myRunDoc and the form's
                ' mChkrundoc are "Y". Otherwise the typed number, already checked above, is used
                ' as it is.
                If mChkrundoc = "Y" Then

                    mSql = "Select * From Docno"
                    With myCmd
                        .Parameters.Clear()
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The new number joins the trimmed branch code, the Opendocref prefix and
                        ' RunDigit of the stored counter plus one. A stored Opendocrun of 41 gives
                        ' run 42, and mRunDocDig becomes 42.
                        TxtDocno.Text = Trim(myCompanyBranchcode) & Trim(mySqldr.Item("Opendocref")) & RunDigit((mySqldr.Item("Opendocrun") + 1))
                        mRunDocDig = mySqldr.Item("Opendocrun")
                        mRunDocDig = mRunDocDig + 1
                        mySqldr.Close()
                        myCmd.Parameters.Clear()
                        ' The generated number is checked against Openhead again, since it differs
                        ' from the one checked before.
                        mSql = "Select * From  Openhead Where Docno=" & AddParam(TxtDocno.Text)
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTr
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            mySqldr.Close()
                            myConn.Close()
                            Exit Sub
                        End If
                        mySqldr.Close()
                        myCmd.Parameters.Clear()
                        ' The counter moves only if it still holds the value read above, 41 to 42
                        ' in the example. If another save has already advanced it, no row matches,
                        ' and the thrown message goes to the Catch block, which rolls everything
                        ' back.
                        mSql = "Update Docno Set Opendocrun=" & AddParam(mRunDocDig) & " Where Opendocrun=" & AddParam(mRunDocDig - 1)
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTr
                            If .ExecuteNonQuery() = 0 Then Throw New Exception(mDupMsg)
                        End With

                    End If
                    ' This also closes the reader when the Docno table returned no rows, because
                    ' the branch above does not run then.
                    mySqldr.Close()


                End If
            End If


            myCmd.Parameters.Clear()
            mSql = "Insert Into Openhead (Docno,Days,Times,Reasoncode,Reasondes,Opentype,Opencode,Openname,"
            mSql = mSql & " Totalall,Comments,Usercode,UserName) "
            mSql = mSql & "Values (" & AddParam(TxtDocno.Text) & ","
            mSql = mSql & "" & AddParam(CheckDate(TxtDays.DateTime)) & ","
            mSql = mSql & "" & AddParam(TxtTimes.Text) & ","
            mSql = mSql & "" & AddParam(TxtReasoncode.Text) & ","
            mSql = mSql & "" & AddParam(TxtReasondes.Text) & ","
            ' Only the first character of the combo text is stored as the open type.
            mSql = mSql & "" & AddParam(Mid(ComboOpentype.Text, 1, 1)) & ","
            mSql = mSql & "" & AddParam(TxtOpencode.Text) & ","
            mSql = mSql & "" & AddParam(TxtOpenname.Text) & ","
            mSql = mSql & "" & AddParam(TxtTotalall.Value) & ","
            mSql = mSql & "" & AddParam(TxtComments.Text) & ","
            mSql = mSql & "" & AddParam(myUserCode & "") & ","
            mSql = mSql & "" & AddParam(myUserName & "") & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            GridView.MoveFirst()
            ' Rows without a machine number are skipped, but Item is the grid position plus one,
            ' so skipped rows leave gaps. Lines in rows 1 and 3 get items 1 and 3.
            For Ii As Integer = 0 To GridView.RowCount - 1
                If Trim(GridView.GetFocusedRowCellValue("Vehicle_machineno")).Length > 0 Then
                    myCmd.Parameters.Clear()
                    mSql = "Insert Into Opendetail(Docno,Item,Vehicle_regno,Vehicle_machineno,Vehicle_code,Vehicle_part,Vehicle_brandcode,"
                    mSql = mSql & " Vehicle_brand,Vehicle_model,Refproduct,ARCardtype,Vehicle_ownername,Vehicle_ownerreg,Vehicle_occupant,"
                    mSql = mSql & " Vehicle_occupantreg,Locationcode,Locationdes,Dateline,Closeacc,Amount)"
                    mSql = mSql & " Values (" & AddParam(TxtDocno.Text) & ","
                    mSql = mSql & "" & AddParam(Ii + 1) & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Vehicle_regno") & "") & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Vehicle_machineno") & "") & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Vehicle_code") & "") & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Vehicle_part") & "") & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Vehicle_brandcode") & "") & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Vehicle_brand") & "") & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Vehicle_model") & "") & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Refproduct") & "") & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("ARCardtype") & "") & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Vehicle_ownername") & "") & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Vehicle_ownerreg") & "") & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Vehicle_occupant") & "") & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Vehicle_occupantreg") & "") & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Locationcode") & "") & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Locationdes") & "") & ","
                    mSql = mSql & "" & AddParam(CheckDate(GridView.GetFocusedRowCellValue("Dateline"))) & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Closeacc") & "") & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Amount")) & ")"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                    'รถ
                    If GridView.GetFocusedRowCellValue("Vehicle_status") <> "2" Then
                        'Vehiclereg

                        myCmd.Parameters.Clear()
                        ' Only vehicles whose grid status is not "2" are updated. Each updated row
                        ' gets the line's deadline and location, a reference to this document and
                        ' Status 'O'.
                        mSql = "Update Vehiclereg Set "

                        mSql = mSql & "Dateline=" & AddParam(CheckDate(GridView.GetFocusedRowCellValue("Dateline"))) & ","
                        mSql = mSql & "Locationcode=" & AddParam(GridView.GetFocusedRowCellValue("Locationcode") & "") & ","
                        mSql = mSql & "Locationdes=" & AddParam(GridView.GetFocusedRowCellValue("Locationdes") & "") & ","

                        mSql = mSql & "Refoutdoc=" & AddParam(TxtDocno.Text) & ","
                        ' A close-account flag of "Y" also sets Vehicle_status to '2', so later
                        ' saves of this form skip that vehicle's registration.
                        If GridView.GetFocusedRowCellValue("Closeacc") = "Y" Then
                            mSql = mSql & "Vehicle_status='2',"
                        End If
                        mSql = mSql & "Status='O' "

                        ' The match is by machine number alone, so every Vehiclereg row with that
                        ' machine number is updated.
                        mSql = mSql & " Where Vehicle_machineno =" & AddParam(GridView.GetFocusedRowCellValue("Vehicle_machineno") & "") & " "

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                End If
                GridView.MoveNext()
            Next
            ' Focus goes back to the first row after the loop has moved it to the end.
            GridView.MoveFirst()


            '**********************LOG*************************
            myCmd.Parameters.Clear()
            ' The log is written with the same connection, command and transaction, so it is
            ' rolled back with the document if the commit is never reached.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
            End Select
            '**************************************************

            myTr.Commit()
            myConn.Close()
            ' mChkrundoc is reset after a successful save, so the next save generates a number
            ' only if something sets it to "Y" again.
            If myClearText = "Y" Then ClearText()
            mChkrundoc = "N"

        Catch ex As Exception
            ' The error text is shown before rolling back. A failing rollback is ignored, so this
            ' message is the only report the user sees.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Try
                myTr.Rollback()

            Catch

            End Try
        Finally
            ' The Finally block runs after success, failure and the early exits inside Try. It
            ' puts the form caption back in Add mode and closes the connection.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Function AddParam(ByVal value As Object) As String
        Dim mParam As IDbDataParameter = myCmd.CreateParameter()
        Dim mName As String = "@p" & myCmd.Parameters.Count
        mParam.ParameterName = mName
        ' A Nothing value becomes DBNull.Value so the provider writes SQL NULL.
        If value Is Nothing Then value = DBNull.Value
        mParam.Value = value
        myCmd.Parameters.Add(mParam)
        If myDatabasetype = 0 Then Return "?"
        Return mName
    End Function
#End Region
End Class
