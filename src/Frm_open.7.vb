' Edits a saved document in one transaction. It rewrites the header in Openhead and replaces all
' of the document's Opendetail rows with the grid rows. It keeps the per-vehicle Vehiclereg
' records consistent: vehicles dropped from the document get their location and status rebuilt
' from their remaining history, and vehicles still on it are marked out against this document. The
' same code path works with OleDb, SqlClient or MySQL, chosen by myDatabasetype. The SQL is built
' by concatenation, while ParameterMarker and AddParameter supply the matching placeholder text
' and bound values.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole edit: guard checks, confirmation, header lookup, snapshot of old detail rows,
    ''' then a transaction holding the header update, detail delete, vehicle restore, re-insert and
    ''' log entry. Any early Exit Sub inside the Try still passes through Finally, so the title is
    ''' reset and the connection closed on every path.
    ''' </summary>
    Private Sub EditData()
        Dim mSQL As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim mRow As Integer
        Dim mPONO As Integer
        Dim mCount As Integer

        Dim oledbdr As OleDb.OleDbDataReader
        Dim oledbtr As OleDb.OleDbTransaction
        Dim sqldr As SqlDataReader
        Dim sqltr As SqlTransaction
        Dim mysqlReader As MySqlDataReader
        Dim mysqltr As MySqlTransaction
        Dim dsHead As DataSet
        Dim dsTemp As DataSet

        Dim mRow1 As Integer
        Dim mRow2 As Integer
        Dim mLastDate As Date
        Dim mDocno As String
        Dim mOpendoc As String
        Dim mLocationcode As String
        Dim mLocationdes As String
        Dim mLastLocationcode As String
        Dim mLastLocationdes As String
        Dim mCloseacc As String
        Dim dr As DataRow
        Dim mStatus As String
        Dim dtTemp As DataTable
        Dim mWorkresult As String
        Dim ex As Exception

        ' Stops silently when editing is disabled. The other guards warn before leaving.
        If mCanedit = "N" Then
            Exit Sub
        End If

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

        ' Walks the grid from the first row, counting rows whose machine number is empty. The
        ' first non-empty row resets the count to 0 and stops the walk. The count therefore stays
        ' above 0 only when every row is empty; for example, three blank rows give mCount = 3 and
        ' the warning.
        mCount = 0
        GridView.MoveFirst()
        For i = 0 To GridView.RowCount - 1
            If GridView.GetFocusedRowCellValue("Vehicle_machineno") = "" Then
                mCount = mCount + 1
            Else
                mCount = 0
                Exit For
            End If
            GridView.MoveNext()
        Next
        GridView.MoveFirst()

        If mCount > 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' An empty grid never enters the loop above and leaves mCount at 0, so it needs this
        ' separate check.
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Only an explicit Yes lets the edit continue. No leaves before any connection is opened.
        Select Case MessageBox.Show(mEditMsg, "Message", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            Case Windows.Forms.DialogResult.Yes

            Case Windows.Forms.DialogResult.No
                Exit Sub
        End Select

        ' 0 selects OleDb, 1 SQL Server client and 2 MySQL. Every later adapter, command and log
        ' call branches on the same value, so those branches must stay in step with this one.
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

        mSQL = ""

        Try
            With myConn
                ' myConn is shared with the rest of the form, so it is closed first in case an
                ' earlier call left it open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Clearing the parameters before each statement restarts numbering at @p1. Stale
            ' parameters would otherwise also shift positional OleDb placeholders.
            myCmd.Parameters.Clear()
            mSQL = "Select * From  Openhead Where Docno=" & AddParameter(myCmd, TxtDocno.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ' Read is called first and HasRows decides. If the header is missing, the reader and
            ' connection are closed before leaving, and no transaction has started yet.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            Else
                mySqldr.Close()
            End If

            ' The old detail rows are copied into dsHead before the transaction and before the
            ' delete below. The restore loop relies on this snapshot to know which vehicles were
            ' on the document. The new adapter command has no parameters yet, so marker 1 matches
            ' the @p1 added next.
            mSQL = "Select * From Opendetail Where Docno=" & ParameterMarker(1) & " Order By Item"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
            End Select
            dsHead = New DataSet
            AddParameter(myAdapter.SelectCommand, TxtDocno.Text)
            myAdapter.Fill(dsHead, "Opendetail")
            ' ReadCommitted transaction. Every write and every later lookup is attached to myTr,
            ' so the lookups see this edit's own uncommitted changes.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            myCmd.Parameters.Clear()
            mSQL = "Update Openhead Set "
            ' Days is inserted as quoted text from CheckDate rather than as a parameter, so it
            ' takes no placeholder in the numbering.
            mSQL = mSQL & "Days='" & CheckDate(TxtDays.DateTime) & "',"
            mSQL = mSQL & "Times=" & AddParameter(myCmd, TxtTimes.Text) & ","
            mSQL = mSQL & "Reasoncode=" & AddParameter(myCmd, TxtReasoncode.Text) & ","
            mSQL = mSQL & "Reasondes=" & AddParameter(myCmd, TxtReasondes.Text) & ","
            ' Only the first character of the combo text is stored as the open type.
            mSQL = mSQL & "Opentype=" & AddParameter(myCmd, Mid(ComboOpentype.Text, 1, 1)) & ","
            mSQL = mSQL & "Opencode=" & AddParameter(myCmd, TxtOpencode.Text) & ","
            mSQL = mSQL & "Openname=" & AddParameter(myCmd, TxtOpenname.Text) & ","
            ' Totalall is concatenated as a literal value and also uses no parameter slot.
            mSQL = mSQL & "Totalall=" & TxtTotalall.Value & ","
            mSQL = mSQL & "Comments=" & AddParameter(myCmd, TxtComments.Text) & ","
            mSQL = mSQL & "Usercode=" & AddParameter(myCmd, myUserCode) & ","
            mSQL = mSQL & "Username=" & AddParameter(myCmd, myUserName) & " "
            mSQL = mSQL & " Where Docno =" & AddParameter(myCmd, TxtDocno.Text) & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' All detail rows of the document are removed and rebuilt from the grid further down.
            ' This keeps Item numbers matching the current grid order.
            myCmd.Parameters.Clear()
            mSQL = "Delete From Opendetail "
            mSQL = mSQL & " Where Docno=" & AddParameter(myCmd, TxtDocno.Text) & ""
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' For each vehicle that was on the document, mPONO counts how many grid rows still
            ' carry its machine number. Only a count of 0, meaning the vehicle was dropped, leads
            ' to a Vehiclereg rewrite below.
            For j = 0 To dsHead.Tables("Opendetail").Rows.Count - 1
                mPONO = 0
                For i = 0 To GridView.RowCount - 1
                    If GridView.GetRowCellValue(i, GridView.Columns("Vehicle_machineno")) = _
                    dsHead.Tables("Opendetail").Rows(j).Item("Vehicle_machineno") Then
                        mPONO = mPONO + 1
                    End If
                Next

                ' The vehicle's rows from View_open are loaded into a table named
                ' Vehicleregdetail. Rows from View_recv are then appended to the same table to
                ' form one history.
                mSQL = "Select * From View_open Where Vehicle_machineno=" & ParameterMarker(1) & " "

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSQL, myConn, myTr)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSQL, myConn, myTr)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn, myTr)
                End Select

                ' A fresh DataSet for each vehicle keeps the history of one vehicle from mixing
                ' with another's.
                dsTemp = New DataSet
                AddParameter(myAdapter.SelectCommand, dsHead.Tables("Opendetail").Rows(j).Item("Vehicle_machineno"))
                myAdapter.Fill(dsTemp, "Vehicleregdetail")

                ' View_recv is read through a reader because its columns differ. Recvcode and
                ' Recvname are mapped onto Opencode and Openname as each row is copied.
                myCmd.Parameters.Clear()
                mSQL = "Select * From  View_recv Where Vehicle_machineno=" & AddParameter(myCmd, dsHead.Tables("Opendetail").Rows(j).Item("Vehicle_machineno")) & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With

                ' The jump to Mline and back to NextRec works as a While Read loop: Read runs
                ' first, and a row is added only after a successful Read.
                GoTo Mline

NextRec:
                dr = dsTemp.Tables("Vehicleregdetail").NewRow
                dr("Docno") = mySqldr.Item("Docno")
                dr("Days") = mySqldr.Item("Days")
                dr("Times") = mySqldr.Item("Times")
                dr("Reasoncode") = mySqldr.Item("Reasoncode")
                dr("Reasondes") = mySqldr.Item("Reasondes")
                ' "Frm_recv" in Opentype and Closeacc marks the row as a receive record. The
                ' status test below depends on the Closeacc marker.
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

                dsTemp.Tables("Vehicleregdetail").Rows.Add(dr)
' When Read returns False, the loop ends and the reader is closed. The next command on the
' connection needs it closed.
Mline:
                If mySqldr.Read Then
                    GoTo NextRec
                End If
                mySqldr.Close()

                ' Newest first by Days, with Docno breaking ties. ToTable copies the sorted view,
                ' so row 0 is the latest event for the vehicle.
                dsTemp.Tables("Vehicleregdetail").DefaultView.Sort = "Days DESC,Docno DESC"
                dtTemp = dsTemp.Tables("Vehicleregdetail").DefaultView.ToTable("Vehicleregdetail")

                mDocno = ""
                mOpendoc = ""
                mLastDate = System.DateTime.Now
                mLocationcode = ""
                mLocationdes = ""
                mLastLocationcode = ""
                mLastLocationdes = ""
                mCloseacc = ""
                ' Status defaults to "I" with empty location, and that is what is used when the
                ' vehicle has no history at all.
                mStatus = "I"

                ' The latest event decides the status. For example, an open on day 10 followed by
                ' a receive on day 12 puts the receive row first, so the status stays "I" with the
                ' receive's location. A further open on day 15 would come first instead, turning
                ' the status to "O".
                If dtTemp.Rows.Count > 0 Then
                    mOpendoc = dtTemp.Rows(0).Item("Docno")
                    mLocationcode = dtTemp.Rows(0).Item("Locationcode")
                    mLocationdes = dtTemp.Rows(0).Item("Locationdes")
                    If dtTemp.Rows(0).Item("Closeacc") <> "Frm_recv" Then
                        mStatus = "O"
                    End If
                End If

                ' Vehicles still present in the grid are skipped here. The insert loop below
                ' updates them instead.
                If mPONO = 0 Then
                    myCmd.Parameters.Clear()
                    mSQL = "Select * From  View_open Where Vehicle_machineno=" & AddParameter(myCmd, dsHead.Tables("Opendetail").Rows(j).Item("Vehicle_machineno")) & " "
                    mSQL = mSQL & " Order by Days DESC,Docno DESC "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With

                    ' Only the first row of this query is read, which is the newest open record by
                    ' the same ordering as the merged history.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mDocno = mySqldr.Item("Docno")
                        mLastDate = mySqldr.Item("Dateline")
                        mLastLocationcode = mySqldr.Item("Locationcode")
                        mLastLocationdes = mySqldr.Item("Locationdes")
                        mCloseacc = mySqldr.Item("Closeacc")
                    End If
                    mySqldr.Close()


                    ' A vehicle with a remaining open record points Refoutdoc at that document and
                    ' takes its Dateline.
                    If mDocno <> "" Then

                        myCmd.Parameters.Clear()
                        mSQL = "Update Vehiclereg Set "
                        mSQL = mSQL & "Dateline='" & CheckDate(mLastDate) & "',"
                        mSQL = mSQL & "Refoutdoc=" & AddParameter(myCmd, mDocno) & ","
                        ' For status "I" the location comes from the newest merged event. For
                        ' status "O" it comes from the newest open record.
                        If mStatus = "I" Then
                            mSQL = mSQL & "Locationcode=" & AddParameter(myCmd, mLocationcode) & ","
                            mSQL = mSQL & "Locationdes=" & AddParameter(myCmd, mLocationdes) & ","
                        Else
                            mSQL = mSQL & "Locationcode=" & AddParameter(myCmd, mLastLocationcode) & ","
                            mSQL = mSQL & "Locationdes=" & AddParameter(myCmd, mLastLocationdes) & ","
                        End If

                        ' Closeacc "Y" on that open record sets Vehicle_status to '2'. Any other
                        ' value sets it to '1'.
                        If mCloseacc = "Y" Then
                            mSQL = mSQL & "Vehicle_status='2',"
                        Else
                            mSQL = mSQL & "Vehicle_status='1',"
                        End If
                        mSQL = mSQL & "Status=" & AddParameter(myCmd, mStatus) & " "
                        mSQL = mSQL & " Where Vehicle_machineno =" & AddParameter(myCmd, dsHead.Tables("Opendetail").Rows(j).Item("Vehicle_machineno")) & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    Else

                        ' With no open record left, Refoutdoc is cleared. Dateline and
                        ' Vehicle_status are left as they were, and location is written only when
                        ' the status is "I".
                        myCmd.Parameters.Clear()
                        mSQL = "Update Vehiclereg Set "
                        mSQL = mSQL & "Refoutdoc='',"
                        If mStatus = "I" Then
                            mSQL = mSQL & "Locationcode=" & AddParameter(myCmd, mLocationcode) & ","
                            mSQL = mSQL & "Locationdes=" & AddParameter(myCmd, mLocationdes) & ","
                        End If
                        mSQL = mSQL & "Status=" & AddParameter(myCmd, mStatus) & " "
                        mSQL = mSQL & " Where Vehicle_machineno =" & AddParameter(myCmd, dsHead.Tables("Opendetail").Rows(j).Item("Vehicle_machineno")) & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If

                End If
            Next


            ' Second pass over the grid, moving the focused row with MoveNext so that
            ' GetFocusedRowCellValue reads row i. Rows with an empty machine number are skipped,
            ' but they still advance i.
            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                If Trim(GridView.GetFocusedRowCellValue("Vehicle_machineno")).Length > 0 Then
                    myCmd.Parameters.Clear()
                    mSQL = "Select * From  Vehiclereg Where Vehicle_machineno=" & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Vehicle_machineno")) & " "
                    ' This first lookup finds a vehicle that is already referenced by some
                    ' document.
                    mSQL = mSQL & " And Refoutdoc<>'' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    mWorkresult = ""
                    If mySqldr.HasRows = True Then
                        mWorkresult = mySqldr.Item("Status")
                        mySqldr.Close()
                        ' A vehicle marked out must be referenced by this document. If it is not,
                        ' the edit stops without Commit, so none of the writes above are
                        ' committed, and Finally closes the connection.
                        If mWorkresult = "O" Then
                            myCmd.Parameters.Clear()
                            mSQL = "Select * From  Vehiclereg Where Vehicle_machineno=" & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Vehicle_machineno")) & " "
                            mSQL = mSQL & " And Refoutdoc=" & AddParameter(myCmd, TxtDocno.Text) & " "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mSQL
                                .Connection = myConn
                                .Transaction = myTr
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = False Then
                                MessageBox.Show(mWarningMsg5 & GridView.GetRowCellValue(i, GridView.Columns("Vehicle_machineno")), "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                mySqldr.Close()
                                myConn.Close()
                                Exit Sub
                            Else
                                mySqldr.Close()
                            End If
                        End If
                    End If

                    mySqldr.Close()

                    ' A vehicle out under any other document also stops the edit, with the machine
                    ' number shown ahead of the message.
                    myCmd.Parameters.Clear()
                    mSQL = "Select * From  Vehiclereg Where Vehicle_machineno=" & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Vehicle_machineno")) & " "
                    mSQL = mSQL & " And Status='O' "
                    mSQL = mSQL & " And Refoutdoc <>" & AddParameter(myCmd, TxtDocno.Text) & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        MessageBox.Show(GridView.GetRowCellValue(i, GridView.Columns("Vehicle_machineno")) & mWarningMsg6, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        mySqldr.Close()
                        myConn.Close()
                        Exit Sub
                    Else
                        mySqldr.Close()
                    End If

                    ' Re-inserts the grid row as a detail line. Parameters are added in the same
                    ' left-to-right order as their markers, which positional OleDb binding
                    ' requires.
                    myCmd.Parameters.Clear()
                    mSQL = "Insert Into Opendetail(Docno,Item,Vehicle_regno,Vehicle_machineno,Vehicle_code,Vehicle_part,Vehicle_brandcode,"
                    mSQL = mSQL & " Vehicle_brand,Vehicle_model,Refproduct,ARCardtype,Vehicle_ownername,Vehicle_ownerreg,Vehicle_occupant,"
                    mSQL = mSQL & " Vehicle_occupantreg,Locationcode,Locationdes,Dateline,Closeacc,Amount)"

                    mSQL = mSQL & " Values (" & AddParameter(myCmd, TxtDocno.Text) & ","
                    ' Item is the 1-based grid position, so skipped blank rows leave gaps. For
                    ' example, if row 0 is blank and row 1 is filled, the filled row is stored as
                    ' Item 2.
                    mSQL = mSQL & "" & (i + 1) & ","
                    mSQL = mSQL & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Vehicle_regno")) & ","
                    mSQL = mSQL & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Vehicle_machineno")) & ","

                    mSQL = mSQL & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Vehicle_code")) & ","
                    mSQL = mSQL & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Vehicle_part")) & ","
                    mSQL = mSQL & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Vehicle_brandcode")) & ","
                    mSQL = mSQL & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Vehicle_brand")) & ","
                    mSQL = mSQL & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Vehicle_model")) & ","
                    mSQL = mSQL & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Refproduct")) & ","
                    mSQL = mSQL & AddParameter(myCmd, GridView.GetFocusedRowCellValue("ARCardtype")) & ","
                    mSQL = mSQL & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Vehicle_ownername")) & ","
                    mSQL = mSQL & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Vehicle_ownerreg")) & ","
                    mSQL = mSQL & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Vehicle_occupant")) & ","
                    mSQL = mSQL & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Vehicle_occupantreg")) & ","

                    mSQL = mSQL & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Locationcode")) & ","
                    mSQL = mSQL & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Locationdes")) & ","
                    ' Dateline is embedded as quoted CheckDate text and uses no parameter slot.
                    mSQL = mSQL & "'" & CheckDate(GridView.GetFocusedRowCellValue("Dateline")) & "',"
                    mSQL = mSQL & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Closeacc")) & ","
                    mSQL = mSQL & "" & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Amount")) & ")"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                    ' Vehicles whose grid row shows Vehicle_status "2" keep their Vehiclereg
                    ' record unchanged. All others are marked out under this document with the
                    ' row's date and location.
                    If GridView.GetFocusedRowCellValue("Vehicle_status") <> "2" Then

                        myCmd.Parameters.Clear()
                        mSQL = "Update Vehiclereg Set "
                        mSQL = mSQL & "Dateline='" & CheckDate(GridView.GetFocusedRowCellValue("Dateline")) & "',"
                        mSQL = mSQL & "Locationcode=" & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Locationcode")) & ","
                        mSQL = mSQL & "Locationdes=" & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Locationdes")) & ","
                        mSQL = mSQL & "Refoutdoc=" & AddParameter(myCmd, TxtDocno.Text) & ","

                        ' Vehicle_status is set to '2' only when Closeacc is "Y". Otherwise it is
                        ' left as stored.
                        If GridView.GetFocusedRowCellValue("Closeacc") = "Y" Then
                            mSQL = mSQL & "Vehicle_status='2',"
                        End If
                        mSQL = mSQL & "Status='O' "
                        mSQL = mSQL & " Where Vehicle_machineno =" & AddParameter(myCmd, GridView.GetFocusedRowCellValue("Vehicle_machineno")) & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                End If
                GridView.MoveNext()
            Next

            ' The log entry, with action code "E", is written on the same connection and
            ' transaction, so it commits or rolls back together with the edit.
            GridView.MoveFirst()
            myCmd.Parameters.Clear()
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select
            ' Commit happens only after every grid row passed both checks and was written.
            myTr.Commit()

            myConn.Close()
            If myClearText = "Y" Then
                ClearText()
            End If
            ' Reset only after a successful commit. The ClearText option above depends on
            ' myClearText being "Y".
            mChkrundoc = "N"

        Catch ex
            ' Any exception shows its message, then rollback is attempted.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback errors are swallowed, for example when the failure happened before
            ' BeginTransaction assigned myTr for this edit.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            ' Runs on success, failure and every early exit inside Try, returning the form title
            ' to Add mode.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Function ParameterMarker(ByVal index As Integer) As String
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@p" & index
    End Function

    ''' <summary>
    ''' Creates a parameter on the given command and returns the placeholder text to splice into the
    ''' SQL. The placeholder must be concatenated in the same order the parameters are added.
    ''' </summary>
    Private Function AddParameter(ByVal cmd As IDbCommand, ByVal value As Object) As String
        Dim p As IDbDataParameter = cmd.CreateParameter()
        ' Nothing and DBNull values are stored as empty strings, never as database NULL.
        If value Is Nothing OrElse IsDBNull(value) Then
            value = ""
        End If
        ' The name follows the current count, so a command that already holds two parameters gets
        ' @p3. This matches ParameterMarker for the named providers.
        p.ParameterName = "@p" & (cmd.Parameters.Count + 1)
        p.Value = value
        cmd.Parameters.Add(p)
        ' The count after adding gives the index of the new parameter, so the returned marker
        ' always refers to the parameter just added.
        Return ParameterMarker(cmd.Parameters.Count)
    End Function
End Class
