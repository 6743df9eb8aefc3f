' Loads existing documents and lookup values from whichever database provider myDatabasetype
' selects: 0 uses OleDb, 1 uses SqlClient and 2 uses MySQL. Each query method swaps new provider
' objects into the shared myConn and myCmd fields, opens the connection, reads through mySqldr and
' closes the connection again. mChkLoop is cleared while ShowLocationcode or ShowOpen runs. The
' seek buttons open a modal dialog and then act on the shared myFormParameterStrA. Leaving the
' document number or reason code boxes runs the same lookups for typed values.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns

Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    Private Sub ShowLocationcode(ByVal SeekCode As String)
        ' Any myDatabasetype other than 0, 1 or 2 leaves the previously assigned myConn and myCmd
        ' in place.
        mChkLoop = False
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim Str As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds "?" placeholders by position and ignores the name, so the same string
            ' serves as both placeholder and parameter name.
            Dim ParamName As String = If(myDatabasetype = 0, "?", "@SeekCode")
            Str = "Select * From Locationcode Where Locationcode=" & ParamName & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue(ParamName, SeekCode)
                mySqldr = .ExecuteReader()
            End With
            ' Only the first matching row is used. HasRows reports whether the query returned any
            ' rows, independent of whether Read succeeded.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationcode"), mySqldr.Item("Locationcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationdes"), mySqldr.Item("Locationdes"))
            Else
                ' An unknown code blanks both cells of the focused grid row instead of leaving
                ' stale values.
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationdes"), "")
            End If
            myConn.Close()

            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            ' Because this is in Finally, mChkLoop ends True even after an error is shown.
            mChkLoop = True
        End Try
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim FilterSeek As New Frm_seekopen
        FilterSeek.Location = New Point(129, 101)
        FilterSeek.ShowDialog(Me)
        FilterSeek.Dispose()
        ' The lookup runs only if the shared value is non-blank once the dialog has closed.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowOpen(myFormParameterStrA)
        End If
    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ' An emptied box triggers no lookup, so the form keeps what it showed.
        If TxtDocno.Text.Length > 0 Then
            ShowOpen(TxtDocno.Text)
        End If
    End Sub

    Private Sub ShowOpen(ByVal SeekDoc As String)
        ' Returns before touching mChkLoop, so an empty argument leaves that flag as it was.
        If SeekDoc.Length = 0 Then
            Exit Sub
        End If
        mChkLoop = False
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim Str As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim ParamName As String = If(myDatabasetype = 0, "?", "@SeekDoc")
            Str = "Select * From Openhead Where Docno=" & ParamName & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue(ParamName, SeekDoc)
                mySqldr = .ExecuteReader()
            End With
            ' If no header matches, the fields, grid and title stay unchanged and only the cleanup
            ' below runs.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Text columns read a null as an empty string. A database NULL in Days, Opentype or
                ' Totalall raises an error; the catch below then shows a message, the fields after
                ' it are not filled and the title mode is not changed.
                TxtDocno.Text = mySqldr.Item("Docno")
                TxtDays.DateTime = mySqldr.Item("Days")
                TxtTimes.Text = mySqldr.Item("Times").ToString()
                TxtReasoncode.Text = mySqldr.Item("Reasoncode").ToString()
                TxtReasondes.Text = mySqldr.Item("Reasondes").ToString()

                ' Opentype "1" selects the first combo entry. Any other value, including "0" or
                ' "2", selects the second.
                If mySqldr.Item("Opentype") = "1" Then
                    ComboOpentype.SelectedIndex = 0
                Else
                    ComboOpentype.SelectedIndex = 1
                End If

                TxtOpencode.Text = mySqldr.Item("Opencode").ToString()
                TxtOpenname.Text = mySqldr.Item("Openname").ToString()

                TxtTotalall.Value = mySqldr.Item("Totalall")
                TxtComments.Text = mySqldr.Item("Comments").ToString()
                ' The title is switched to edit mode only after every header field has loaded.
                Me.Text = SetMode(mFormtext, "Edit")
                ' The header reader is closed here so the adapter can run its own command on the
                ' same open connection.
                mySqldr.Close()

                Dim ds As DataSet
                ' Detail rows come back sorted by Item. They are matched by the same placeholder
                ' and value as the header.
                Str = "Select * From Opendetail Where Docno=" & ParamName & " Order By Item"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(Str, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(Str, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(Str, myConn)
                End Select
                ' The adapter's command is a new object, so the parameter has to be added again.
                myAdapter.SelectCommand.Parameters.AddWithValue(ParamName, SeekDoc)
                ds = New DataSet
                ' Fill leaves an already open connection open; the Close further down releases it.
                myAdapter.Fill(ds, "Opendetail")
                ' The grid is bound to a fresh table on each load, replacing earlier detail rows.
                GridControl.DataSource = ds.Tables("Opendetail")
            End If

            ' Closing the reader a second time after the found branch is harmless. In the no-row
            ' branch this is the only close.
            mySqldr.Close()
            myConn.Close()
            ' mChkLoop is set back to True only on success; after an error it stays False.
            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnRundoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRundoc.Click
        ' mChkrundoc is marked "Y" before the number is generated.
        mChkrundoc = "Y"
        RunRefdoc()
        TxtDays.Focus()
    End Sub

    Private Sub RunRefdoc()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim Str As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The connection is opened before this check, so when myRunDoc is "N" it is simply
            ' closed and TxtDocno is left untouched.
            If myRunDoc = "N" Then
                myConn.Close()
                Exit Sub
            End If

            Str = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The new number is the Opendocref prefix joined to RunDigit of the next counter
                ' value; a stored Opendocrun of 41 passes 42. The counter is only read here; this
                ' method does not write back the incremented value.
                TxtDocno.Text = mySqldr.Item("Opendocref") & RunDigit(mySqldr.Item("Opendocrun") + 1)
            End If
            mySqldr.Close()
            myConn.Close()

            ' This method never clears mChkLoop; it only sets it.
            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub TxtReasoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtReasoncode.Leave
        ' A blank reason code skips the lookup.
        If TxtReasoncode.Text.Length > 0 Then
            ShowReason(TxtReasoncode.Text)
        End If
    End Sub

    Private Sub BtnSeekReasoncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekReasoncode.Click
        Dim FilterSeek As New Frm_seekreason
        FilterSeek.Location = New Point(129, 101)
        FilterSeek.ShowDialog(Me)
        FilterSeek.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowReason(myFormParameterStrA)
        End If
    End Sub

End Class
