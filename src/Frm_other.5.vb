' Edits and deletes one record of the Other table and its Otherpicture rows, and lets the user
' find a record with a seek dialog or by typing its ID. EditData and DeleteData both open a fresh
' connection for the provider chosen by myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL) and check
' that the ID exists. They then run their writes and an audit log entry in one ReadCommitted
' transaction and commit. SqlText escapes every text value placed inside the SQL strings. Both
' paths end by putting the form title back into Add mode.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Globalization
Partial Public Class Frm_other
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil. For MySQL (type 2) backslashes are doubled first, so C:\pic becomes C:\\pic. A
    ''' Nothing value converts to an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Dim mText As String = Convert.ToString(value)
        If myDatabasetype = 2 Then mText = Replace(mText, "\", "\\")
        Return Replace(mText, "'", "''")
    End Function

    Private Sub EditData()
        ' Permission flag: "N" makes the edit do nothing at all, with no message.
        If mCanedit = "N" Then Exit Sub
        If Trim(TxtOtherID.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        ' Connection and command are created per call from the shared fields, so the later steps
        ' run through the provider-neutral members of myConn and myCmd.
        Select Case myDatabasetype
            Case 0 'OleDB
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1 'SQLServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSql As String = ""
        Dim i As Integer
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From  Other " & _
                   "Where OtherID='" & SqlText(TxtOtherID.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' HasRows reports whether the query matched any record, so a missing ID is caught here
            ' before anything is written.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before the same connection can start the transaction and
            ' run further commands.
            mySqldr.Close()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            'Update
            mSql = "Update Other Set "
            mSql = mSql & "Other_code='" & SqlText(TxtOther_code.Text) & "',"
            mSql = mSql & "Other_part='" & SqlText(TxtOther_part.Text) & "',"
            mSql = mSql & "Other_brandcode='" & SqlText(TxtOther_brandcode.Text) & "',"
            mSql = mSql & "Other_brand='" & SqlText(TxtOther_brand.Text) & "',"
            mSql = mSql & "Otherdes1='" & SqlText(TxtOtherdes1.Text) & "',"
            mSql = mSql & "Otherdes2='" & SqlText(TxtOtherdes2.Text) & "',"
            mSql = mSql & "Otherdes3='" & SqlText(TxtOtherdes3.Text) & "',"
            mSql = mSql & "Otherdes4='" & SqlText(TxtOtherdes4.Text) & "',"
            mSql = mSql & "Otherdes5='" & SqlText(TxtOtherdes5.Text) & "',"
            ' Only the first character of the combo text is stored, e.g. "A - Active" is saved as
            ' "A"; an empty combo gives an empty string.
            mSql = mSql & "Other_status='" & SqlText(Mid(ComboOther_status.Text, 1, 1)) & "',"
            mSql = mSql & "Refproduct='" & SqlText(TxtRefproduct.Text) & "',"
            mSql = mSql & "Arcardtype='" & SqlText(Mid(ComboArcardtype.Text, 1, 1)) & "',"
            ' Numeric fields are written unquoted with the invariant culture, so a cost of 12,5
            ' entered under a comma-decimal locale reaches SQL as 12.5.
            mSql = mSql & "Other_cost=" & Convert.ToString(TxtOther_cost.Value, CultureInfo.InvariantCulture) & ","
            mSql = mSql & "Other_price=" & Convert.ToString(TxtOther_price.Value, CultureInfo.InvariantCulture) & ","
            mSql = mSql & "Profit=" & Convert.ToString(TxtProfit.Value, CultureInfo.InvariantCulture) & ","
            ' Unlike cost, price and profit, the count is sent as a quoted text value.
            mSql = mSql & "Other_count='" & SqlText(TxtOther_count.Text) & "',"
            mSql = mSql & "Other_stock='" & SqlText(Mid(ComboOther_stock.Text, 1, 1)) & "',"
            mSql = mSql & "Other_locationcode='" & SqlText(TxtOther_locationcode.Text) & "',"
            mSql = mSql & "Other_locationdes='" & SqlText(TxtOther_locationdes.Text) & "'"
            mSql = mSql & " Where OtherID='" & SqlText(TxtOtherID.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            'Delete picture
            mSql = "Delete From Otherpicture "
            mSql = mSql & "Where OtherID='" & SqlText(TxtOtherID.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            'Insert picture
            GridView.MoveFirst()
            ' The grid is walked by moving focus row by row and reading the focused row's cells,
            ' so focus ends back on the first row afterwards.
            For i = 0 To GridView.RowCount - 1 Step 1
                ' Rows with a blank description are skipped, but Item still follows grid position,
                ' so filled rows 1 and 3 are stored as Items 1 and 3.
                If Convert.ToString(GridView.GetFocusedRowCellValue("Picturedes")) <> "" Then
                    mSql = "Insert Into Otherpicture(OtherID,Item,Picturedes,Picturepath)"
                    mSql = mSql & " Values ('" & SqlText(TxtOtherID.Text) & "',"
                    mSql = mSql & "" & i + 1 & ","
                    mSql = mSql & "'" & SqlText(GridView.GetFocusedRowCellValue("Picturedes")) & "',"
                    mSql = mSql & "'" & SqlText(GridView.GetFocusedRowCellValue("Picturepath")) & "')"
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
            GridView.MoveFirst()
            'Save Log
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtOtherID.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtOtherID.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtOtherID.Text, "E", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            myConn.Close()
            ' The form is cleared only after a successful commit, and only when the myClearText
            ' setting is "Y".
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, _
            MessageBoxIcon.Exclamation)
            ' Rollback errors are swallowed, because the failure may have happened before a
            ' transaction was started on this connection.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on success, on failure and on the not-found early exit. It returns the title to
            ' Add mode and closes the connection again, which has no effect if it is already
            ' closed.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Mirrors EditData, with the mCandelete flag and mDeleteMsg confirmation in place of the edit
    ''' equivalents.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtOtherID.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        Select Case myDatabasetype
            Case 0 'OleDB
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1 'SQLServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 'MySQL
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
            ' Existence is checked first, so deleting an unknown ID shows the not-found message
            ' instead of silently affecting zero rows.
            mSql = "Select * From Other " & _
                   " Where OtherID='" & SqlText(TxtOtherID.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, _
                MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The record and its picture rows are deleted in the same transaction, so a failure on
            ' either leaves both tables unchanged.
            mSql = "Delete From Other "
            mSql = mSql & "Where OtherID='" & SqlText(TxtOtherID.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            mSql = "Delete From Otherpicture "
            mSql = mSql & "Where OtherID='" & SqlText(TxtOtherID.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            'Save Log
            Select Case myDatabasetype
                Case 0
                    ' Logged with action "D" inside the transaction before commit.
                    SaveLogAccess(Me.Text, Me.Name, TxtOtherID.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtOtherID.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtOtherID.Text, "D", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekOtherID.Click
        ' The seek form is shown modally at a fixed position and disposed as soon as it closes.
        Dim frm As New Frm_seekother
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        frm.Dispose()
        ' When myFormParameterStrA is non-empty after the dialog closes, ShowOther loads that
        ' record. An empty value leaves the form as it was.
        If myFormParameterStrA.Length > 0 Then
            ShowOther(myFormParameterStrA)
        End If
        TxtOtherID.Focus()
    End Sub

    Private Sub TxtOtherID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOtherID.Leave
        ' Leaving the ID box with any text, including text only just loaded by the seek button,
        ' reloads the record through ShowOther.
        If TxtOtherID.Text.Length > 0 Then
            ShowOther(TxtOtherID.Text)
        End If
    End Sub
End Class
