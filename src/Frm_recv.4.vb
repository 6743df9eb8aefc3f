' Loads a receiving document by its document number and routes saving to adding or editing.
' Leaving the document number box calls ShowRecv, which opens a connection for the configured
' database type and reads the Recvhead row into the header fields. It then switches the form title
' to Edit mode and fills the grid from Recvdetail. SaveData later reads that mode back from the
' title to choose AddData or EditData, so the title text is the state that loading and saving
' share.
Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only a non-empty box triggers a lookup, so clearing the number leaves the form as it was.
    ''' </summary>
    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        If TxtDocno.Text.Length > 0 Then
            Call ShowRecv(TxtDocno.Text)
        End If
    End Sub
    Private Sub ShowRecv(ByVal SeekDoc As String)
        Dim vDs As DataSet
        Dim mStr As String
        Dim mParam As String = ""
        Dim mySqldr_oledb As OleDb.OleDbDataReader
        Dim mySqldr_sqlsr As SqlClient.SqlDataReader
        Dim mySqldr_mysql As MySql.Data.MySqlClient.MySqlDataReader
        If SeekDoc.Length = 0 Then
            Exit Sub
        End If
        ' mChkLoop stays False unless the whole load below finishes; the Catch path leaves it
        ' False.
        mChkLoop = False

        ' OleDb binds parameters by position, so its SQL uses ?, while SQL Server and MySQL use
        ' the named @Docno; the value is added under the name @Docno in both queries, which fits
        ' both schemes.
        Select Case myModule.myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
                mParam = "?"
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
                mParam = "@Docno"
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
                mParam = "@Docno"
        End Select
        mStr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mStr = "Select * From Recvhead Where Docno=" & mParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", SeekDoc)
                mySqldr = .ExecuteReader()
            End With
            ' Read moves onto the first matching row; if none match, the header fields and form
            ' title keep their previous values and the grid is not reloaded.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtDocno.Text = mySqldr.Item("Docno").ToString()
                TxtDays.DateTime = mySqldr.Item("Days")
                TxtTimes.Text = mySqldr.Item("Times").ToString()
                TxtReasoncode.Text = mySqldr.Item("Reasoncode").ToString()
                TxtReasondes.Text = mySqldr.Item("Reasondes").ToString()
                TxtRefdoc.Text = mySqldr.Item("Refdoc").ToString()
                TxtRecvcode.Text = mySqldr.Item("Recvcode").ToString()
                TxtRecvname.Text = mySqldr.Item("Recvname").ToString()
                TxtComments.Text = mySqldr.Item("Comments").ToString()
                TxtTotalall.Value = mySqldr.Item("Totalall")
                Me.Text = myModule.SetMode(mFormtext, "Edit")
                ' The reader is closed before the adapter reuses the same open connection for the
                ' detail query.
                mySqldr.Close()
                mStr = "Select * From Recvdetail where Docno =" & mParam & " Order by Item"
                Select Case myModule.myDatabasetype
                    Case 0
                        myAdapter = New System.Data.OleDb.OleDbDataAdapter()
                        myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(mStr, myConn)
                    Case 1
                        myAdapter = New System.Data.SqlClient.SqlDataAdapter()
                        myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(mStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter()
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mStr, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekDoc)
                vDs = New DataSet
                myAdapter.Fill(vDs, "Recvdetail")
                GridControl.DataSource = vDs.Tables("Recvdetail")
            End If
            mySqldr.Close()
            myConn.Close()
            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    Private Sub SaveData()
        ' Saving is skipped only when the user may neither add nor edit. ChkMode reads the mode
        ' from the form title, which ShowRecv sets to Edit after a successful lookup, so a loaded
        ' document goes to EditData.
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If
        If myModule.ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If
    End Sub
End Class
