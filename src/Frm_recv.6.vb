' Saves edits to an existing document in Recvhead and Recvdetail, and keeps each vehicle's
' Vehiclereg row (Status, Refindoc, location) in line with the grid. EditData checks the form,
' loads the stored detail rows, then opens one transaction. Inside it, EditData rewrites the
' header, deletes all detail rows and works out each old vehicle's state again from View_open and
' View_recv. It then inserts the grid rows again and marks those vehicles as Status 'I' under this
' document. EscapeSqlText prepares every text value pasted into the SQL strings, and
' myDatabasetype (0 OleDb, 1 SqlClient, 2 MySQL) picks the provider classes for the shared myConn,
' myCmd, myAdapter, mySqldr and myTr fields.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraCharts
Imports System.Drawing.Imaging

Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Imports Stimulsoft.Base
Imports Stimulsoft.Report.Export
Imports System
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports Stimulsoft.Base.Drawing


Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a value into text for a single-quoted SQL literal; Nothing or DBNull gives an empty
    ''' literal. For MySQL (type 2), backslashes are doubled first because MySQL reads them as
    ''' escapes inside strings. Single quotes are always doubled, so O'Neil becomes O''Neil and the
    ''' literal is not closed early.
    ''' </summary>
    Private Function EscapeSqlText(ByVal mValue As Object) As String
        If mValue Is Nothing OrElse IsDBNull(mValue) Then Return ""
        Dim mText As String = CStr(mValue)
        If myDatabasetype = 2 Then mText = mText.Replace("\", "\\")
        Return mText.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Saves the edited document in one transaction and shows a message box at each point where it
    ''' stops. It uses the shared connection fields and grid state, and it leaves the grid focus on
    ''' its first row afterwards.
    ''' </summary>
    Private Sub EditData()
        ' When editing is not allowed, the method returns without any message.
        If mCanedit = "N" Then Exit Sub
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Trim(TxtReasoncode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim I As Integer = 0
        Dim mNotcomplete As Integer = 0
        ' The loop counts blank Vehicle_machineno rows from the top and resets the count to 0 at
        ' the first filled row. So mNotcomplete stays above 0 only when every row is blank.
        ' Example: rows blank, filled, blank give 1, then 0, and the check passes.
        GridView.MoveFirst()
        For I = 0 To GridView.RowCount - 1
            If GridView.GetFocusedRowCellValue("Vehicle_machineno") = "" Then
                mNotcomplete = mNotcomplete + 1
            Else
                mNotcomplete = 0
                Exit For
            End If
            GridView.MoveNext()
        Next
        ' The focus goes back to row 0 because the save loop below walks the grid with MoveNext
        ' from the first row.
        GridView.MoveFirst()

        If mNotcomplete > 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' An empty grid skips the loop above with mNotcomplete still 0, so this separate check is
        ' what stops it.
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Only the provider classes for types 0, 1 and 2 are created here. Every later command,
        ' adapter and log call branches on the same value.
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

        Dim mSql As String = ""

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The header must already exist, because this path updates rows and never inserts a
            ' header.
            mSql = "Select * From  Recvhead Where Docno='" & EscapeSqlText(TxtDocno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' HasRows reports whether any header matched. Read is called only to advance the
            ' reader.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            '--Get Old data 
            mSql = "Select * From Recvdetail Where Docno='" & EscapeSqlText(TxtDocno.Text) & "' Order By Item"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            Dim mDataSet As New DataSet
            myAdapter.Fill(mDataSet, "Recvdetail")


            ' Everything from here to Commit runs in this transaction, so an exception before
            ' Commit goes to the Catch block and its Rollback.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSql = "Update Recvhead Set "
            mSql = mSql + "Days='" & CheckDate(TxtDays.DateTime) & "',"
            mSql = mSql + "Times='" & EscapeSqlText(TxtTimes.Text) & "',"
            mSql = mSql + "Reasoncode='" & EscapeSqlText(TxtReasoncode.Text) & "',"
            mSql = mSql + "Reasondes='" & EscapeSqlText(TxtReasondes.Text) & "',"
            mSql = mSql + "Refdoc='" & EscapeSqlText(TxtRefdoc.Text) & "',"
            mSql = mSql + "Recvcode='" & EscapeSqlText(TxtRecvcode.Text) & "',"
            mSql = mSql + "Recvname='" & EscapeSqlText(TxtRecvname.Text) & "',"
            ' Totalall is written without quotes as a numeric literal.
            mSql = mSql + "Totalall=" & TxtTotalall.Value & ","
            mSql = mSql + "Comments='" & EscapeSqlText(TxtComments.Text) & "',"
            mSql = mSql + "Usercode='" & EscapeSqlText(myUserCode) & "',"
            mSql = mSql + "Username='" & EscapeSqlText(myUserName) & "' "
            mSql = mSql + " Where Docno ='" & EscapeSqlText(TxtDocno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            '--Delete excess recv
            mSql = "Delete From Recvdetail "
            mSql = mSql + "Where Docno='" & EscapeSqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' For each vehicle that was on the stored document, its latest movement is found again
            ' so Vehiclereg can be set back if the vehicle has left the grid.
            For I = 0 To mDataSet.Tables("Recvdetail").Rows.Count - 1
                mSql = "Select * From View_open Where Vehicle_machineno='" & EscapeSqlText(mDataSet.Tables("Recvdetail").Rows(I).Item("Vehicle_machineno")) & "' "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSql, myConn, myTr)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSql, myConn, myTr)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn, myTr)
                End Select
                Dim mDataSet2 As New DataSet
                ' The schema of the Vehicleregdetail table comes from View_open. The View_recv
                ' rows added below must use column names that exist there, or the DataRow indexer
                ' throws.
                myAdapter.Fill(mDataSet2, "Vehicleregdetail")


                mSql = "Select * From  View_recv Where Vehicle_machineno='" & EscapeSqlText(mDataSet.Tables("Recvdetail").Rows(I).Item("Vehicle_machineno")) & "' "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With

                While mySqldr.Read = True
                    Dim newrow As DataRow = mDataSet2.Tables("Vehicleregdetail").NewRow
                    newrow("Docno") = mySqldr.Item("Docno")
                    newrow("Days") = mySqldr.Item("Days")
                    newrow("Times") = mySqldr.Item("Times")
                    newrow("Reasoncode") = mySqldr.Item("Reasoncode")
                    newrow("Reasondes") = mySqldr.Item("Reasondes")
                    ' Opentype 'Frm_recv' marks a row as coming from View_recv. The newest-row
                    ' check further down uses this to choose Status 'I'.
                    newrow("Opentype") = "Frm_recv"
                    newrow("Opencode") = mySqldr.Item("Recvcode")
                    newrow("Openname") = mySqldr.Item("Recvname")
                    newrow("Totalall") = mySqldr.Item("Totalall")
                    newrow("Comments") = mySqldr.Item("Comments")
                    newrow("Usercode") = mySqldr.Item("Usercode")
                    newrow("Username") = mySqldr.Item("Username")
                    newrow("Vehicle_regno") = mySqldr.Item("Vehicle_regno")
                    newrow("Vehicle_machineno") = mySqldr.Item("Vehicle_machineno")
                    newrow("Vehicle_code") = mySqldr.Item("Vehicle_code")
                    newrow("Vehicle_part") = mySqldr.Item("Vehicle_part")
                    newrow("Vehicle_brandcode") = mySqldr.Item("Vehicle_brandcode")
                    newrow("Vehicle_brand") = mySqldr.Item("Vehicle_brand")
                    newrow("Vehicle_model") = mySqldr.Item("Vehicle_model")
                    newrow("Refproduct") = mySqldr.Item("Refproduct")
                    newrow("ARCardtype") = mySqldr.Item("ARCardtype")
                    newrow("Vehicle_ownername") = mySqldr.Item("Vehicle_ownername")
                    newrow("Vehicle_ownerreg") = mySqldr.Item("Vehicle_ownerreg")
                    newrow("Vehicle_occupant") = mySqldr.Item("Vehicle_occupant")
                    newrow("Vehicle_occupantreg") = mySqldr.Item("Vehicle_occupantreg")
                    newrow("Locationcode") = mySqldr.Item("Locationcode")
                    newrow("Locationdes") = mySqldr.Item("Locationdes")
                    newrow("Closeacc") = "Frm_recv"
                    newrow("Amount") = mySqldr.Item("Amount")


                    mDataSet2.Tables("Vehicleregdetail").Rows.Add(newrow)
                End While
                mySqldr.Close()

                ' ToTable copies the rows in this sort order, so row 0 of m1table is the newest
                ' movement. Example: two rows on the same Days with Docno R002 and R001 put R002
                ' first.
                mDataSet2.Tables("Vehicleregdetail").DefaultView.Sort = "Days DESC,Docno DESC"
                Dim m1table As DataTable = mDataSet2.Tables("Vehicleregdetail").DefaultView.ToTable("Vehicleregdetail")


                '---chk recv ซ้ำ 
                Dim J As Integer = 0
                Dim mCount As Integer = 0
                ' mCount is how many grid rows still hold this vehicle. Zero means the vehicle was
                ' taken off the document during the edit.
                For J = 0 To GridView.RowCount - 1
                    If GridView.GetRowCellValue(J, GridView.Columns("Vehicle_machineno")) = mDataSet.Tables("Recvdetail").Rows(I).Item("Vehicle_machineno") Then
                        mCount = mCount + 1
                    End If
                Next

                Dim mRefindoc As String = ""
                Dim m1Docno As String = ""
                Dim m1Locationcode As String = ""
                Dim m1Locationdes As String = ""
                Dim m2Locationcode As String = ""
                Dim m2Locationdes As String = ""

                ' Status defaults to 'O' (the newest movement is an open record). It becomes 'I'
                ' only when the newest merged row came from View_recv.
                Dim mOpenclose As String = "O"
                If m1table.Rows.Count > 0 Then
                    m1Docno = m1table.Rows(0).Item("Docno")
                    m1Locationcode = m1table.Rows(0).Item("Locationcode")
                    m1Locationdes = m1table.Rows(0).Item("Locationdes")
                    If m1table.Rows(0).Item("Opentype") = "Frm_recv" Then mOpenclose = "I"
                End If

                ' Only vehicles that were removed are set back here. Vehicles still in the grid
                ' are rewritten in the second loop.
                If mCount = 0 Then
                    '--หากไม่ซ้ำเลย ให้โย้ย Vehiclereg 
                    mSql = "Select * From  View_recv Where Vehicle_machineno='" & EscapeSqlText(mDataSet.Tables("Recvdetail").Rows(I).Item("Vehicle_machineno")) & "' "
                    ' Ordering by Days DESC, Docno DESC makes the first row read the newest
                    ' receive document for the vehicle, which supplies Refindoc and the m2
                    ' location.
                    mSql = mSql + " Order by Days DESC,Docno DESC "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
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

                    ' Example: if the newest merged row is from View_open, Status becomes 'O' and
                    ' the location is that open row's m1 values. If it is from View_recv, Status
                    ' becomes 'I' and the location comes from the newest receive row (m2).
                    ' Refindoc names the newest receive document either way.
                    If mRefindoc <> "" Then
                        mSql = "Update Vehiclereg Set "
                        mSql = mSql + "Refindoc='" & EscapeSqlText(mRefindoc) & "',"
                        If mOpenclose = "O" Then
                            mSql = mSql + "Locationcode='" & EscapeSqlText(m1Locationcode) & "',"
                            mSql = mSql + "Locationdes='" & EscapeSqlText(m1Locationdes) & "',"
                        Else
                            mSql = mSql + "Locationcode='" & EscapeSqlText(m2Locationcode) & "',"
                            mSql = mSql + "Locationdes='" & EscapeSqlText(m2Locationdes) & "',"
                        End If
                        mSql = mSql + "Status='" & mOpenclose & "' "
                        mSql = mSql + " Where Vehicle_machineno ='" & EscapeSqlText(mDataSet.Tables("Recvdetail").Rows(I).Item("Vehicle_machineno")) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    Else
                        ' With no receive document left, Refindoc is cleared. The location changes
                        ' only for Status 'O'; with 'I' the current Locationcode and Locationdes
                        ' stay as they are.
                        mSql = "Update Vehiclereg Set "
                        mSql = mSql + "Refindoc='',"
                        If mOpenclose = "O" Then
                            mSql = mSql + "Locationcode='" & EscapeSqlText(m1Locationcode) & "',"
                            mSql = mSql + "Locationdes='" & EscapeSqlText(m1Locationdes) & "',"
                        End If
                        mSql = mSql + "Status='" & mOpenclose & "' "
                        mSql = mSql + " Where Vehicle_machineno ='" & EscapeSqlText(mDataSet.Tables("Recvdetail").Rows(I).Item("Vehicle_machineno")) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If

                End If

            Next

            ' Second pass: each non-blank grid row is checked, inserted as a detail row and
            ' stamped on Vehiclereg, in grid order.
            GridView.MoveFirst()
            For I = 0 To GridView.RowCount - 1
                If Trim(GridView.GetFocusedRowCellValue("Vehicle_machineno")).Length > 0 Then

                    mSql = "Select * From Vehiclereg Where Vehicle_machineno='" & EscapeSqlText(GridView.GetFocusedRowCellValue("Vehicle_machineno")) & "' "
                    mSql = mSql + " And Refindoc<>'' "
                    ' No Transaction is set here, so the command reuses myTr, which is still
                    ' assigned on myCmd from earlier in the method.
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    Dim mFound As String = ""
                    If mySqldr.HasRows = True Then
                        mFound = mySqldr.Item("Status")
                        mySqldr.Close()
                        ' A vehicle at Status 'I' may be saved only when its Refindoc is this
                        ' document. Otherwise the method stops with mWarningMsg5 before Commit.
                        If mFound = "I" Then
                            mSql = "Select * From Vehiclereg Where Vehicle_machineno='" & EscapeSqlText(GridView.GetFocusedRowCellValue("Vehicle_machineno")) & "' "
                            mSql = mSql + " And Refindoc='" & EscapeSqlText(TxtDocno.Text) & "' "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mSql
                                .Connection = myConn
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = False Then
                                MessageBox.Show(mWarningMsg5, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                mySqldr.Close()
                                myConn.Close()
                                ' Exit Sub inside Try still runs Finally, which closes the
                                ' connection without committing the transaction.
                                Exit Sub
                            Else
                                mySqldr.Close()
                            End If
                        End If
                    End If
                    mySqldr.Close()

                    ' This second guard rejects a vehicle still marked 'I' under any other
                    ' document, including one set to 'I' by the first loop. The warning starts
                    ' with the machine number.
                    mSql = "Select * From  Vehiclereg Where Vehicle_machineno='" & EscapeSqlText(GridView.GetFocusedRowCellValue("Vehicle_machineno")) & "' "
                    mSql = mSql + " And Status='I' "
                    mSql = mSql + " And Refindoc <>'" & EscapeSqlText(TxtDocno.Text) & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        MessageBox.Show(GridView.GetFocusedRowCellValue("Vehicle_machineno") & mWarningMsg6, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        mySqldr.Close()
                        myConn.Close()
                        Exit Sub
                    Else
                        mySqldr.Close()
                    End If

                    '-- Insert detail to table 
                    mSql = "Insert Into Recvdetail (Docno,Item,Vehicle_regno,Vehicle_machineno,Vehicle_code,Vehicle_part,Vehicle_brandcode, "
                    mSql = mSql + " Vehicle_brand,Vehicle_model,Refproduct,ARCardtype,Vehicle_ownername,Vehicle_ownerreg,Vehicle_occupant, "
                    mSql = mSql + " Vehicle_occupantreg,Locationcode,Locationdes,Amount) "
                    mSql = mSql + " Values ('" & EscapeSqlText(TxtDocno.Text) & "', "
                    ' Item is the 1-based grid position, not a count of saved rows. A blank row at
                    ' position 2 leaves a gap, giving Items 1 and 3.
                    mSql = mSql + " " & I + 1 & ", "
                    mSql = mSql + " '" & EscapeSqlText(GridView.GetFocusedRowCellValue("Vehicle_regno")) & "', "
                    mSql = mSql + " '" & EscapeSqlText(GridView.GetFocusedRowCellValue("Vehicle_machineno")) & "', "
                    mSql = mSql + " '" & EscapeSqlText(GridView.GetFocusedRowCellValue("Vehicle_code")) & "', "
                    mSql = mSql + " '" & EscapeSqlText(GridView.GetFocusedRowCellValue("Vehicle_part")) & "', "
                    mSql = mSql + " '" & EscapeSqlText(GridView.GetFocusedRowCellValue("Vehicle_brandcode")) & "', "
                    mSql = mSql + " '" & EscapeSqlText(GridView.GetFocusedRowCellValue("Vehicle_brand")) & "', "
                    mSql = mSql + " '" & EscapeSqlText(GridView.GetFocusedRowCellValue("Vehicle_model")) & "', "
                    mSql = mSql + " '" & EscapeSqlText(GridView.GetFocusedRowCellValue("Refproduct")) & "', "
                    mSql = mSql + " '" & EscapeSqlText(GridView.GetFocusedRowCellValue("ARCardtype")) & "', "
                    mSql = mSql + " '" & EscapeSqlText(GridView.GetFocusedRowCellValue("Vehicle_ownername")) & "', "
                    mSql = mSql + " '" & EscapeSqlText(GridView.GetFocusedRowCellValue("Vehicle_ownerreg")) & "', "
                    mSql = mSql + " '" & EscapeSqlText(GridView.GetFocusedRowCellValue("Vehicle_occupant")) & "', "
                    mSql = mSql + " '" & EscapeSqlText(GridView.GetFocusedRowCellValue("Vehicle_occupantreg")) & "', "
                    mSql = mSql + " '" & EscapeSqlText(GridView.GetFocusedRowCellValue("Locationcode")) & "', "
                    mSql = mSql + " '" & EscapeSqlText(GridView.GetFocusedRowCellValue("Locationdes")) & "', "
                    ' Amount goes in without quotes, so the grid cell must hold a number.
                    mSql = mSql + "" & GridView.GetFocusedRowCellValue("Amount") & ") "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With


                    '--------update location-------
                    mSql = "Update Vehiclereg Set "
                    mSql = mSql + " Locationcode = '" & EscapeSqlText(GridView.GetFocusedRowCellValue("Locationcode")) & "', "
                    mSql = mSql + " Locationdes = '" & EscapeSqlText(GridView.GetFocusedRowCellValue("Locationdes")) & "', "
                    mSql = mSql + " Status = 'I' ,"
                    mSql = mSql + " Refindoc = '" & EscapeSqlText(TxtDocno.Text) & "' "
                    mSql = mSql + " Where Vehicle_machineno ='" & EscapeSqlText(GridView.GetFocusedRowCellValue("Vehicle_machineno")) & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next
            ' The edit is logged with action "E" through the provider's logging routine, on the
            ' same connection and transaction, so it is kept or dropped together with the data.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            myConn.Close()
            GridView.MoveFirst()

            If myClearText = "Y" Then ClearText()
            ' mChkrundoc is set to "N" only after a successful commit.
            mChkrundoc = "N"
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Any exception thrown by Rollback is ignored, for example when the failure happened
            ' before BeginTransaction ran.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            ' The caption is reset from mFormtext in "Add" mode after success, failure or an early
            ' exit. Closing the connection again when it is already closed has no effect in
            ' ADO.NET.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

End Class
