' Deletes one opening document and then repairs the vehicle records it affected. The header and
' detail rows are removed inside a single transaction. Then, for each machine number listed in the
' detail, the code merges that vehicle's remaining View_open and View_recv history to rebuild its
' Vehiclereg row. Every step reuses the form-level myConn, myCmd, mySqldr, myAdapter and myTr, so
' each reader must be closed before the next command runs on the connection. SqlParamMark writes
' the placeholders, and parameters must be added in the same order they appear in the SQL text.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.DXErrorProvider

Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    Private Function SqlParamMark(ByVal name As String) As String
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@" & name
    End Function

    ''' <summary>
    ''' Returns silently when mCandelete is "N", warns on a blank document number, and continues
    ''' only if the user answers Yes; none of these early exits reach the Finally block below.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then
            Return
        End If
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        Dim msg As DialogResult
        msg = MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If msg = Windows.Forms.DialogResult.No Then
            Return
        End If
        ' The provider classes are chosen from myDatabasetype: 0 is OleDb, 1 is SqlClient, 2 is
        ' MySql. The same index picks the adapter, command and log routine further down.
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

        Dim strSql As String = ""
        Try
            With myConn
                ' An ADO.NET connection string cannot be changed while the connection is open, so
                ' any open connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The header is looked up before anything is deleted, so a missing document number
            ' produces a message rather than an empty delete.
            strSql = "Select * From  Openhead Where Docno=" & SqlParamMark("Docno") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' HasRows tells whether the query returned any row, independent of what Read returned.
            ' On this early Return inside Try, the Finally block still resets the caption and
            ' closes the connection.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Return
            End If
            mySqldr.Close()
            ' The detail rows are read into memory before the transaction starts and before
            ' Opendetail is deleted. The loop below needs their Vehicle_machineno values after the
            ' rows are gone.
            strSql = "Select * From Opendetail Where Docno=" & SqlParamMark("Docno") & " Order By Item"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(strSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(strSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            Dim r As Integer
            Dim odpDataSet As New DataSet
            myAdapter.Fill(odpDataSet, "Opendetail")

            ' From here on every command carries myTr. The two deletes, the Vehiclereg updates and
            ' the log entry therefore commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            With myCmd
                ' Header and detail are deleted first. Later reads in the same transaction then
                ' see the remaining history without this document.
                strSql = "Delete From Openhead "
                strSql = strSql & "Where Docno=" & SqlParamMark("Docno") & " "
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
                strSql = "Delete From Opendetail "
                strSql = strSql & "Where Docno=" & SqlParamMark("Docno") & " "
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            Dim odpDataSet2 As DataSet
            Dim openDate As DateTime
            Dim openDoc, lastDoc, locationCode, locationDes, lastLocationCode, lastLocationDes As String
            Dim openType As String
            ' Runs once per detail row, so a machine number that appears in several rows is
            ' recomputed each time. Every pass yields the same result.
            For r = 0 To odpDataSet.Tables("Opendetail").Rows.Count - 1
                ' The schema of the "Vehicleregdetail" table is whatever View_open returns. The
                ' View_recv rows appended below must find every column they assign, or setting
                ' dr(...) throws and the whole delete rolls back.
                strSql = "Select * From View_open Where Vehicle_machineno=" & SqlParamMark("Machineno") & " "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(strSql, myConn, myTr)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(strSql, myConn, myTr)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(strSql, myConn, myTr)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Machineno", odpDataSet.Tables("Opendetail").Rows(r)("Vehicle_machineno"))
                odpDataSet2 = New DataSet
                myAdapter.Fill(odpDataSet2, "Vehicleregdetail")

                strSql = "Select * From  View_recv Where Vehicle_machineno=" & SqlParamMark("Machineno") & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Machineno", odpDataSet.Tables("Opendetail").Rows(r)("Vehicle_machineno"))
                    mySqldr = .ExecuteReader
                End With
                Do While mySqldr.Read()
                    Dim dr As DataRow
                    dr = odpDataSet2.Tables("Vehicleregdetail").NewRow
                    dr("Docno") = mySqldr.Item("Docno")
                    dr("Days") = mySqldr.Item("Days")
                    dr("Times") = mySqldr.Item("Times")
                    dr("Reasoncode") = mySqldr.Item("Reasoncode")
                    dr("Reasondes") = mySqldr.Item("Reasondes")
                    ' Receipts are tagged with "Frm_recv" in both Opentype and Closeacc. This tag
                    ' is how the newest-row test below tells a receipt from an opening.
                    dr("Opentype") = "Frm_recv"
                    dr("Opencode") = mySqldr.Item("Recvcode")
                    dr("Openname") = mySqldr.Item("Recvname")
                    dr("Totalall") = mySqldr.Item("Totalall")
                    dr("Comments") = mySqldr.Item("Comments")
                    dr("Usercode") = mySqldr.Item("Usercode")
                    dr("Username") = mySqldr.Item("Username")
                    dr("Vehicle_regno") = mySqldr.Item("Vehicle_regno")
                    dr("Vehicle_machineno") = mySqldr.Item("Vehicle_machineno")
                    dr("Vehicle_code") = mySqldr.Item("Vehicle_code")
                    dr("Vehicle_part") = mySqldr.Item("Vehicle_part")
                    dr("Vehicle_brandcode") = mySqldr.Item("Vehicle_brandcode")
                    dr("Vehicle_brand") = mySqldr.Item("Vehicle_brand")
                    dr("Vehicle_model") = mySqldr.Item("Vehicle_model")
                    dr("Refproduct") = mySqldr.Item("Refproduct")
                    dr("ARCardtype") = mySqldr.Item("ARCardtype")
                    dr("Vehicle_ownername") = mySqldr.Item("Vehicle_ownername")
                    dr("Vehicle_ownerreg") = mySqldr.Item("Vehicle_ownerreg")
                    dr("Vehicle_occupant") = mySqldr.Item("Vehicle_occupant")
                    dr("Vehicle_occupantreg") = mySqldr.Item("Vehicle_occupantreg")
                    dr("Locationcode") = mySqldr.Item("Locationcode")
                    dr("Locationdes") = mySqldr.Item("Locationdes")
                    dr("Closeacc") = "Frm_recv"
                    dr("Amount") = mySqldr.Item("Amount")
                    odpDataSet2.Tables("Vehicleregdetail").Rows.Add(dr)
                Loop
                mySqldr.Close()

                ' Sorting on Days then Docno, newest first, and copying the view with ToTable puts
                ' the latest movement of either kind at Rows(0).
                odpDataSet2.Tables("Vehicleregdetail").DefaultView.Sort = "Days DESC,Docno DESC"
                Dim odpData As DataTable = odpDataSet2.Tables("Vehicleregdetail").DefaultView.ToTable("Vehicleregdetail")

                ' Defaults are reset for each vehicle. openType stays "I" when there is no history
                ' or when the newest row is a receipt. It becomes "O" when the newest row's
                ' Closeacc is anything other than "Frm_recv", which means it came from View_open.
                openDoc = "" : lastDoc = "" : lastLocationCode = "" : lastLocationDes = "" : openDate = Now() : locationCode = "" : locationDes = ""
                Dim CloseacC As String = ""
                openType = "I"
                If odpData.Rows.Count > 0 Then
                    lastDoc = odpData.Rows(0)("Docno")
                    lastLocationCode = odpData.Rows(0)("Locationcode")
                    lastLocationDes = odpData.Rows(0)("Locationdes")
                    If odpData.Rows(0)("Closeacc") <> "Frm_recv" Then openType = "O"
                End If

                ' Only a vehicle whose Refoutdoc still points at the deleted document is updated;
                ' other vehicles on the detail are left as they are.
                strSql = "Select * From  Vehiclereg Where Vehicle_machineno=" & SqlParamMark("Machineno") & " "
                strSql = strSql & " And Refoutdoc=" & SqlParamMark("Docno") & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Machineno", odpDataSet.Tables("Opendetail").Rows(r)("Vehicle_machineno"))
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mySqldr.Close()
                    ' Finds the newest remaining opening for this machine. Only the first row is
                    ' used, and it supplies the new Refoutdoc, Dateline, location and Closeacc.
                    strSql = "Select * From  View_open Where Vehicle_machineno=" & SqlParamMark("Machineno") & " "
                    strSql = strSql & " Order by Days DESC,Docno DESC "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Machineno", odpDataSet.Tables("Opendetail").Rows(r)("Vehicle_machineno"))
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        openDoc = mySqldr.Item("Docno") : openDate = mySqldr.Item("Dateline") : locationCode = mySqldr.Item("Locationcode")
                        locationDes = mySqldr.Item("Locationdes") : CloseacC = mySqldr.Item("Closeacc")
                    End If
                    mySqldr.Close()


                    ' Another opening remains, so Vehiclereg is repointed to it. Vehicle_status
                    ' becomes '2' when that opening's Closeacc is "Y" and '1' otherwise, and
                    ' Status takes openType. In this branch, location comes from the newest merged
                    ' row when openType is "I", otherwise from the opening.
                    If openDoc <> "" Then
                        strSql = "Update Vehiclereg Set "
                        strSql = strSql & "Dateline='" & CheckDate(openDate) & "',"
                        strSql = strSql & "Refoutdoc=" & SqlParamMark("Refoutdoc") & ","
                        If openType = "I" Then
                            strSql = strSql & "Locationcode=" & SqlParamMark("Locationcode") & ","
                            strSql = strSql & "Locationdes=" & SqlParamMark("Locationdes") & ","
                        Else
                            strSql = strSql & "Locationcode=" & SqlParamMark("Locationcode") & ","
                            strSql = strSql & "Locationdes=" & SqlParamMark("Locationdes") & ","
                        End If
                        If CloseacC = "Y" Then
                            strSql = strSql & "Vehicle_status='2',"
                        Else
                            strSql = strSql & "Vehicle_status='1',"
                        End If
                        strSql = strSql & "Status=" & SqlParamMark("Status") & " "
                        strSql = strSql & " Where Vehicle_machineno =" & SqlParamMark("Machineno") & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSql
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            ' For the OleDb "?" markers, the parameters must be added in the same
                            ' order as the SQL text: Refoutdoc, Locationcode, Locationdes, Status,
                            ' Machineno.
                            .Parameters.AddWithValue("@Refoutdoc", openDoc)
                            If openType = "I" Then
                                .Parameters.AddWithValue("@Locationcode", lastLocationCode)
                                .Parameters.AddWithValue("@Locationdes", lastLocationDes)
                            Else
                                .Parameters.AddWithValue("@Locationcode", locationCode)
                                .Parameters.AddWithValue("@Locationdes", locationDes)
                            End If
                            .Parameters.AddWithValue("@Status", openType)
                            .Parameters.AddWithValue("@Machineno", odpDataSet.Tables("Opendetail").Rows(r)("Vehicle_machineno"))
                            .ExecuteNonQuery()
                        End With
                    Else
                        ' No opening remains, so Refoutdoc is cleared. Location is rewritten only
                        ' for "I". Example: a vehicle with no other history has an empty odpData,
                        ' so openType is "I" and lastLocationCode is "", and both location columns
                        ' are set to empty strings.
                        strSql = "Update Vehiclereg Set "
                        strSql = strSql & "Refoutdoc='',"
                        If openType = "I" Then
                            strSql = strSql & "Locationcode=" & SqlParamMark("Locationcode") & ","
                            strSql = strSql & "Locationdes=" & SqlParamMark("Locationdes") & ","
                        End If
                        strSql = strSql & "Status=" & SqlParamMark("Status") & " "
                        strSql = strSql & " Where Vehicle_machineno =" & SqlParamMark("Machineno") & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSql
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            If openType = "I" Then
                                .Parameters.AddWithValue("@Locationcode", lastLocationCode)
                                .Parameters.AddWithValue("@Locationdes", lastLocationDes)
                            End If
                            .Parameters.AddWithValue("@Status", openType)
                            .Parameters.AddWithValue("@Machineno", odpDataSet.Tables("Opendetail").Rows(r)("Vehicle_machineno"))
                            .ExecuteNonQuery()
                        End With
                    End If
                End If
                ' Closes the reader still open when the Refoutdoc check found no row, so the next
                ' pass, or the log routine, can run a command on the same connection.
                mySqldr.Close()
            Next
            ' The deletion is logged with action "D" through myTr. The log entry is therefore kept
            ' only if the commit succeeds.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select
            ' After the commit the form fields are cleared and mChkrundoc is reset to "N".
            myTr.Commit()
            myConn.Close()
            ClearText()
            mChkrundoc = "N"
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Any exception from Rollback is swallowed, so the message already shown stays the one
            ' the user sees.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on success, on error and on the not-found Return: the caption goes back to Add
            ' mode and the connection is closed.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

End Class
