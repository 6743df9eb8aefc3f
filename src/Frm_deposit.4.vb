' Saves edits to a deposit contract: it updates the Deposithead row for the contract number in the
' form, then replaces its Depositdetail and Depositref rows with the rows in the two grids, and
' writes an edit log entry. All writes after the existence check share one ReadCommitted
' transaction on a connection made for the provider chosen by myDatabasetype, so the header, child
' rows and log commit or roll back together. The delete toolbar button hands off to DeleteData.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_deposit
    Inherits System.Windows.Forms.Form

    Private Sub EditData()

        ' A value of "N" in mCanedit blocks editing before any prompt or database work.
        If mCanedit = "N" Then
            Exit Sub
        End If

        ' The contract number is the key for every statement below, so an empty box stops the
        ' save.
        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtContractno.Focus()
            Exit Sub
        End If

        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        ' 0 selects OleDb, 1 SqlClient and 2 MySQL; the connection and command stay typed by their
        ' shared base so the rest of the method works with any of them.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection()
                myCmd = New OleDbCommand()
            Case 1
                myConn = New SqlConnection()
                myCmd = New SqlCommand()
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection()
                myCmd = New MySql.Data.MySqlClient.MySqlCommand()
        End Select

        Dim mRowIndex As Integer = 0
        Dim mServiceNo As Integer = 0
        Dim mRowCount As Integer = 0
        Dim mStr As String = ""

        Try
            With myConn
                ' Closing first lets the connection string be set again when an earlier call left
                ' the shared connection open.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mStr = "Select * From Deposithead  Where Contractno=@Contractno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                mySqldr = .ExecuteReader
            End With
            ' Read is called before HasRows, so a missing header is caught before any write; the
            ' Exit Sub still runs Finally, which closes the connection.
            mySqldr.Read()

            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The reader is closed before the same command and connection run the writes.
            mySqldr.Close()

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Payround is placed into the text as a number, while every other column is bound as a
            ' parameter.
            mStr = "Update  Deposithead Set "
            mStr = mStr & "Contractno=@Contractno,"
            mStr = mStr & "IDCard=@IDCard,"
            mStr = mStr & "Artitle=@Artitle,"
            mStr = mStr & "Arname=@Arname,"
            mStr = mStr & "Araddr1=@Araddr1,"
            mStr = mStr & "Araddr2=@Araddr2,"
            mStr = mStr & "Artel=@Artel,"
            mStr = mStr & "Payround=" & TxtPayround.Value & ", "
            mStr = mStr & "Cardtype=@Cardtype "
            mStr = mStr & " Where Contractno=@WhereContractno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                ' Parameters are added in the order their placeholders appear, because OleDb binds
                ' by position rather than by name. Contractno is set from the same box as the
                ' WHERE value, so the key itself never changes.
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .Parameters.AddWithValue("@IDCard", TxtIDCard.Text)
                .Parameters.AddWithValue("@Artitle", TxtArtitle.Text)
                .Parameters.AddWithValue("@Arname", TxtArname.Text)
                .Parameters.AddWithValue("@Araddr1", TxtAraddr1.Text)
                .Parameters.AddWithValue("@Araddr2", TxtAraddr2.Text)
                .Parameters.AddWithValue("@Artel", TxtArtel.Text)
                .Parameters.AddWithValue("@Cardtype", Mid(ComboCardtype.Text, 1, 1))
                .Parameters.AddWithValue("@WhereContractno", TxtContractno.Text)
                .ExecuteNonQuery()
            End With

            ' Child rows are rebuilt rather than matched: all detail rows for the contract are
            ' deleted, and the loop below inserts the grid's rows again.
            mStr = "Delete From Depositdetail "
            mStr = mStr & "Where Contractno=@Contractno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .ExecuteNonQuery()
            End With

            ' The loop moves the grid's focus row by row and reads each cell through the focused
            ' row, so MoveFirst must come first and MoveNext must end each pass.
            GridViewDetail.MoveFirst()
            For mRowIndex = 0 To GridViewDetail.RowCount - 1
                ' Rows whose Deposit is 0 are not inserted, so after the delete they disappear
                ' from Depositdetail.
                If GridViewDetail.GetFocusedRowCellValue("Deposit") <> 0 Then
                    mStr = "INSERT INTO Depositdetail ( Contractno, Item, Days,Part,Deposit,"
                    mStr = mStr & " Cutdeposit,Depositremain,Status ) Values (@Contractno,"
                    mStr = mStr & "@Item,"
                    mStr = mStr & "@Days,"
                    mStr = mStr & "@Part,"
                    mStr = mStr & "@Deposit,"
                    mStr = mStr & "@Cutdeposit,"
                    mStr = mStr & "@Depositremain,"
                    mStr = mStr & "@Status)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mStr
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                        .Parameters.AddWithValue("@Item", GridViewDetail.GetFocusedRowCellValue("Item"))
                        .Parameters.AddWithValue("@Days", CheckDate(GridViewDetail.GetFocusedRowCellValue("Days")))
                        ' Concatenating with "" turns a Nothing cell into an empty string.
                        .Parameters.AddWithValue("@Part", "" & GridViewDetail.GetFocusedRowCellValue("Part"))
                        .Parameters.AddWithValue("@Deposit", GridViewDetail.GetFocusedRowCellValue("Deposit"))
                        .Parameters.AddWithValue("@Cutdeposit", GridViewDetail.GetFocusedRowCellValue("Cutdeposit"))
                        .Parameters.AddWithValue("@Depositremain", GridViewDetail.GetFocusedRowCellValue("Depositremain"))
                        ' Only the first character of the status text is stored, for example
                        ' "Active" is saved as "A"; Cardtype is cut the same way.
                        .Parameters.AddWithValue("@Status", Mid(CStr(GridViewDetail.GetFocusedRowCellValue("Status")), 1, 1))
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next

            ' This resets the detail grid's focus to its first row after the walk.
            GridViewDetail.MoveFirst()
            mStr = "Delete From Depositref "
            mStr = mStr & "Where Contractno=@Contractno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .ExecuteNonQuery()
            End With

            GridViewRef.MoveFirst()
            For mRowIndex = 0 To GridViewRef.RowCount - 1
                ' Reference rows follow the same delete-and-reinsert pattern, keeping only rows
                ' whose Itemcut is not 0.
                If GridViewRef.GetFocusedRowCellValue("Itemcut") <> 0 Then
                    mStr = "INSERT INTO Depositref ( Contractno, Item,RefNo, Itemcut)"
                    mStr = mStr & " Values (@Contractno,"
                    mStr = mStr & "@Item,"
                    mStr = mStr & "@RefNo,"
                    mStr = mStr & "@Itemcut)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mStr
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                        .Parameters.AddWithValue("@Item", GridViewRef.GetFocusedRowCellValue("Item"))
                        .Parameters.AddWithValue("@RefNo", "" & GridViewRef.GetFocusedRowCellValue("RefNo"))
                        .Parameters.AddWithValue("@Itemcut", GridViewRef.GetFocusedRowCellValue("Itemcut"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewRef.MoveNext()
            Next

            GridViewRef.MoveFirst()
            myCmd.Parameters.Clear()
            mContractno = TxtContractno.Text
            ' The stored card type counts from 1, so a combo index of 0 gives 1.
            mCardtype = ComboCardtype.SelectedIndex + 1
            Select Case myDatabasetype
                Case 0
                    ' The log entry, marked "E", is written on the same connection, command and
                    ' transaction, so it is committed only if the data writes succeed.
                    SaveLogAccess(Me.Text, Me.Name, TxtContractno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtContractno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtContractno.Text, "E", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()

            If myClearText = "Y" Then
                ' The form is cleared only when Payround is at least TxtTotalremain; for example,
                ' Payround 3 with 5 remaining keeps the entered values.
                If TxtPayround.Value < TxtTotalremain.Value Then
                Else
                    ClearText()
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback sits in its own Try because the failure may come before BeginTransaction,
            ' and the empty Catch keeps a second error from replacing the message already shown.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' This runs on every exit from the Try, including the early Exit Sub, so the title
            ' always returns to Add mode and the connection is closed.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        ' The click is passed straight to DeleteData.
        DeleteData()
    End Sub
End Class
