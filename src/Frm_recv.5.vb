' Records a new document in one database transaction. It writes a header row to Recvhead and one
' Recvdetail row for each grid line that has a machine number. For each of those lines it also
' updates the matching Vehiclereg row with the location, status 'I' and the document number. The
' fields myConn, myCmd, myTr and mySqldr are shared state: AddData creates the provider-specific
' connection and command, and SqlParam then attaches every bound value to that same command. Each
' statement is built by clearing the parameters and then calling SqlParam in the same order its
' placeholders appear in the SQL text.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data
Imports Stimulsoft.Base.Drawing
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Components
Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

#Region "Function"
    ''' <summary>
    ''' All validation runs before any connection is opened, so each early exit leaves the database
    ''' untouched. After the user confirms, every read and write below goes through one connection,
    ''' one command and one transaction.
    ''' </summary>
    Private Sub AddData()

        ' An mCanadd value of "N" exits silently, without showing a message.
        If mCanadd = "N" Then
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

        ' Empty rows are counted until the first row with a machine number, which resets the count
        ' to zero and stops the loop, so the save is blocked only when every row is empty.
        ' Example: with three rows where only the third is filled, the count goes 1, 2, then 0 and
        ' the save continues.
        Dim mNotcomplete As Integer = 0
        Dim i As Integer
        ' Cells are read from the focused row, so this loop moves the grid's focus; the MoveFirst
        ' calls afterwards put focus back on the first row.
        GridView.MoveFirst()

        For i = 0 To GridView.RowCount - 1
            If GridView.GetFocusedRowCellValue("Vehicle_machineno") = "" Then
                mNotcomplete = mNotcomplete + 1
            Else
                mNotcomplete = 0
                Exit For
            End If
            GridView.MoveNext()
        Next

        GridView.MoveFirst()
        If mNotcomplete > 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' With no rows the loop above never runs and the count stays zero, so this separate check
        ' is what rejects an empty grid.
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim iResult As DialogResult = MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If iResult = DialogResult.No Then
            Exit Sub
        End If

        ' The value 0 selects OleDb, 1 selects SQL Server and 2 selects MySQL. Any other value
        ' keeps whatever objects myConn and myCmd already hold, and SqlParam depends on myCmd
        ' existing.
        Select Case myDataBasetype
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

        Dim mySQL As String = ""
        Dim myRecvdocrun As Integer

        Dim iRow As Integer

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Each command below is enlisted in this ReadCommitted transaction, so the header,
            ' details, vehicle updates, counter change and log entry are committed or rolled back
            ' together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Clearing before each statement restarts the parameter names at @p0, so the order of
            ' SqlParam calls matches the placeholder order that OleDb's positional "?" markers
            ' need.
            myCmd.Parameters.Clear()
            mySQL = "Select * From  Recvhead " & _
                   "Where Docno=" & SqlParam(TxtDocno.Text) & ""

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            ' A matching header means the number is already in use. Exit Sub inside Try still runs
            ' the Finally block.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            ' Only when both flags are "Y" is the typed number, already checked above, replaced by
            ' one generated from the Docno table.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    myCmd.Parameters.Clear()
                    mySQL = "Select * From Docno"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' Example: a Recvdocref of "RC" and a Recvdocrun of 41 give "RC" followed
                        ' by RunDigit(42), and myRecvdocrun becomes 42.
                        TxtDocno.Text = mySqldr.Item("Recvdocref") & myModule.RunDigit(mySqldr.Item("Recvdocrun") + 1)

                        myRecvdocrun = mySqldr.Item("Recvdocrun")
                        myRecvdocrun = myRecvdocrun + 1
                        mySqldr.Close()
                        myCmd.Parameters.Clear()
                        mySQL = "Select * From  Recvhead Where Docno=" & SqlParam(TxtDocno.Text) & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySQL
                            .Connection = myConn
                            .Transaction = myTr
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        ' The generated number is checked separately, because only the typed
                        ' number was checked earlier.
                        If mySqldr.HasRows = True Then
                            MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            mySqldr.Close()
                            myConn.Close()
                            Exit Sub
                        End If
                        mySqldr.Close()
                        myCmd.Parameters.Clear()

                        ' The counter is advanced only if it still holds the value that was read:
                        ' a read of 41 gives set 42 where 41. If another save has already moved
                        ' it, no row changes, the exception goes to Catch, and the whole
                        ' transaction is rolled back.
                        mySQL = "Update Docno " & _
                               "Set Recvdocrun=" & myRecvdocrun & " Where Recvdocrun=" & myRecvdocrun - 1

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySQL
                            .Connection = myConn
                            .Transaction = myTr
                            If .ExecuteNonQuery() = 0 Then Throw New Exception(mDupMsg)
                        End With


                    End If
                    mySqldr.Close()
                End If
            End If

            myCmd.Parameters.Clear()
            ' The date from CheckDate and the Totalall value are written straight into the SQL
            ' text, while the other values go in as parameters.
            mySQL = "Insert Into Recvhead (Docno,Days,Times,Reasoncode,Reasondes,Refdoc,Recvcode,Recvname,Totalall,Comments,Usercode,Username) "
            mySQL = mySQL & " Values (" & SqlParam(TxtDocno.Text) & ", "
            mySQL = mySQL & " '" & CheckDate(TxtDays.DateTime) & "', "
            mySQL = mySQL & " " & SqlParam(TxtTimes.Text) & ", "
            mySQL = mySQL & " " & SqlParam(TxtReasoncode.Text) & ", "
            mySQL = mySQL & " " & SqlParam(TxtReasondes.Text) & ", "
            mySQL = mySQL & " " & SqlParam(TxtRefdoc.Text) & ", "
            mySQL = mySQL & " " & SqlParam(TxtRecvcode.Text) & ", "
            mySQL = mySQL & " " & SqlParam(TxtRecvname.Text) & ", "
            mySQL = mySQL & "" & TxtTotalall.Value & ", "
            mySQL = mySQL & " " & SqlParam(TxtComments.Text) & ", "
            mySQL = mySQL & " " & SqlParam(myModule.myUserCode) & ", "
            mySQL = mySQL & " " & SqlParam(myModule.myUserName) & ") "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            GridView.MoveFirst()
            ' Only rows with a non-blank machine number are saved. Item comes from the grid
            ' position, so skipped rows leave gaps: if only rows 0 and 2 are filled, the items are
            ' 1 and 3.
            For iRow = 0 To GridView.RowCount - 1
                If Trim(GridView.GetFocusedRowCellValue("Vehicle_machineno")).Length > 0 Then
                    myCmd.Parameters.Clear()
                    mySQL = "Insert Into Recvdetail (Docno,Item,Vehicle_regno,Vehicle_machineno,Vehicle_code,Vehicle_part,Vehicle_brandcode, "
                    mySQL = mySQL & " Vehicle_brand,Vehicle_model,Refproduct,ARCardtype,Vehicle_ownername,Vehicle_ownerreg,Vehicle_occupant, "
                    mySQL = mySQL & " Vehicle_occupantreg,Locationcode,Locationdes,Amount) "
                    mySQL = mySQL & " Values (" & SqlParam(TxtDocno.Text) & ", "
                    mySQL = mySQL & " " & iRow + 1 & ", "
                    mySQL = mySQL & " " & SqlParam(GridView.GetFocusedRowCellValue("Vehicle_regno")) & ", "
                    mySQL = mySQL & " " & SqlParam(GridView.GetFocusedRowCellValue("Vehicle_machineno")) & ", "
                    mySQL = mySQL & " " & SqlParam(GridView.GetFocusedRowCellValue("Vehicle_code")) & ", "
                    mySQL = mySQL & " " & SqlParam(GridView.GetFocusedRowCellValue("Vehicle_part")) & ", "
                    mySQL = mySQL & " " & SqlParam(GridView.GetFocusedRowCellValue("Vehicle_brandcode")) & ", "
                    mySQL = mySQL & " " & SqlParam(GridView.GetFocusedRowCellValue("Vehicle_brand")) & ", "
                    mySQL = mySQL & " " & SqlParam(GridView.GetFocusedRowCellValue("Vehicle_model")) & ", "
                    mySQL = mySQL & " " & SqlParam(GridView.GetFocusedRowCellValue("Refproduct")) & ", "
                    mySQL = mySQL & " " & SqlParam(GridView.GetFocusedRowCellValue("ARCardtype")) & ", "
                    mySQL = mySQL & " " & SqlParam(GridView.GetFocusedRowCellValue("Vehicle_ownername")) & ", "
                    mySQL = mySQL & " " & SqlParam(GridView.GetFocusedRowCellValue("Vehicle_ownerreg")) & ", "
                    mySQL = mySQL & " " & SqlParam(GridView.GetFocusedRowCellValue("Vehicle_occupant")) & ", "
                    mySQL = mySQL & " " & SqlParam(GridView.GetFocusedRowCellValue("Vehicle_occupantreg")) & ", "
                    mySQL = mySQL & " " & SqlParam(GridView.GetFocusedRowCellValue("Locationcode")) & ", "
                    mySQL = mySQL & " " & SqlParam(GridView.GetFocusedRowCellValue("Locationdes")) & ", "
                    mySQL = mySQL & "" & SqlParam(GridView.GetFocusedRowCellValue("Amount")) & ") "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                    myCmd.Parameters.Clear()
                    ' The vehicle's registration row is matched by machine number and takes this
                    ' row's location, status 'I' and the document number as Refindoc.
                    mySQL = "Update Vehiclereg Set "
                    mySQL = mySQL & " Locationcode = " & SqlParam(GridView.GetFocusedRowCellValue("Locationcode")) & ", "
                    mySQL = mySQL & " Locationdes = " & SqlParam(GridView.GetFocusedRowCellValue("Locationdes")) & ", "
                    mySQL = mySQL & " Status = 'I' ,"
                    mySQL = mySQL & " Refindoc = " & SqlParam(TxtDocno.Text) & " "
                    mySQL = mySQL & " Where Vehicle_machineno =" & SqlParam(GridView.GetFocusedRowCellValue("Vehicle_machineno")) & " "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                End If
                GridView.MoveNext()
            Next

            ' An action "A" log entry is written through the same connection, command and
            ' transaction, using the logging routine for the current provider.
            myCmd.Parameters.Clear()
            Select Case myDataBasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, Me.TxtDocno.Text, "A", "",
                                   myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, Me.TxtDocno.Text, "A", "",
                                   myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, Me.TxtDocno.Text, "A", "",
                                    myConn, myCmd, myTr)
            End Select

            ' The commit is reached only after every statement above has succeeded, since any
            ' exception jumps to Catch first.
            myTr.Commit()
            myConn.Close()

            GridView.MoveFirst()

            If myClearText = "Y" Then
                ClearText()
            End If
            ' After a successful save mChkrundoc is reset to "N", so the next save generates a
            ' number only if the flag is set to "Y" again.
            mChkrundoc = "N"

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Any failure of Rollback itself is swallowed, so the user sees only the original
            ' error message.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            ' Finally runs on every path out of Try, including the duplicate-number exits, so the
            ' caption always returns to Add mode and the connection is always closed.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub

    Private Function SqlParam(ByVal value As Object) As String
        Dim myParam As Object = myCmd.CreateParameter()
        Dim myName As String = "@p" & myCmd.Parameters.Count
        ' Nothing and DBNull are stored as an empty string, so a blank grid cell is written as ""
        ' rather than NULL.
        If value Is Nothing OrElse IsDBNull(value) Then value = ""
        myParam.ParameterName = myName
        myParam.Value = value
        myCmd.Parameters.Add(myParam)
        If myDataBasetype = 0 Then Return "?"
        Return myName
    End Function

#End Region

End Class
