' Looks up one electronic part by its exact code and shows its code and description on the form,
' and sends the print and design toolbar buttons to PrintData with a mode letter. ShowData1
' creates a connection and command for the provider chosen by myDatabasetype and opens them with
' the shared connection string. It then fills the controls of the selected tab. The reader and
' connection are shared fields, so the connection is closed again before the method returns, on
' success and on error.
Imports Stimulsoft.Report
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class Frm_repelectronicstock
    Inherits System.Windows.Forms.Form

    Private Sub ShowData1(ByVal SeekCode As String)
        ' An empty code returns at once, without querying or clearing the fields.
        If SeekCode.Length = 0 Then
            Exit Sub
        End If
        'This function search for data based on Code and display the result on the form.
        'The search code must be complete one. Partial code will not display the data.
        'Create new connection.
        Select Case myDatabasetype
            ' 0 selects OleDb, 1 the SQL Server client and 2 MySQL; any other value keeps whatever
            ' myConn and myCmd already held.
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        'We can use the same Connection object for both Data Readers.
        Dim mySqlStr As String = "" 'Create a string variable for SQL statement.
        ' OleDb uses positional "?" placeholders and the other providers use named ones, so one
        ' string serves as both the SQL placeholder and the parameter name; with type 1 the SQL
        ' ends "Electronic_code=@SeekCode".
        Dim myParamName As String = If(myDatabasetype = 0, "?", "@SeekCode")
        'Connect to the database and open new connection.
        'If the connection is already open then end the connection and then reopen it again.
        Try
            With myConn
                ' The connection is closed first because the connection string can only be
                ' reassigned while it is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            With myCmd
                ' Tab 0 fills TxtCodeend1 and LbDes1 and tab 1 fills TxtCodeend2 and LbDes3, each
                ' only when one of its two radio buttons is checked; otherwise no query runs.
                If Me.TabControl.SelectedIndex = 0 Then
                    If RadioButton4.Checked Or RadioButton7.Checked Then
                        mySqlStr = "Select * From Electronic_part Where Electronic_code=" & myParamName
                        .CommandType = CommandType.Text
                        .CommandText = mySqlStr
                        .Parameters.AddWithValue(myParamName, SeekCode)
                        .Connection = myConn
                        mySqldr = .ExecuteReader()
                        ' Only the first matching row is shown; when nothing matches, both fields
                        ' are cleared.
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            Me.TxtCodeend1.Text = mySqldr.Item("Electronic_code")
                            ' A null or empty description clears the label rather than leaving
                            ' older text.
                            If Not IsDBNull(mySqldr.Item("Electronic_part")) AndAlso mySqldr.Item("Electronic_part") <> "" Then
                                Me.LbDes1.Text = mySqldr.Item("Electronic_part")
                            Else
                                Me.LbDes1.Text = ""
                            End If
                        Else
                            Me.TxtCodeend1.Text = ""
                            Me.LbDes1.Text = ""
                        End If

                        mySqldr.Close()
                    End If
                ElseIf Me.TabControl.SelectedIndex = 1 Then
                    If RadioButton11.Checked Or RadioButton14.Checked Then
                        mySqlStr = "Select * From Electronic_part Where Electronic_code=" & myParamName
                        .CommandType = CommandType.Text
                        .CommandText = mySqlStr
                        .Parameters.AddWithValue(myParamName, SeekCode)
                        .Connection = myConn
                        mySqldr = .ExecuteReader()
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            Me.TxtCodeend2.Text = mySqldr.Item("Electronic_code")
                            If Not IsDBNull(mySqldr.Item("Electronic_part")) AndAlso mySqldr.Item("Electronic_part") <> "" Then
                                Me.LbDes3.Text = mySqldr.Item("Electronic_part")
                            Else
                                Me.LbDes3.Text = ""
                            End If
                        Else
                            Me.TxtCodeend2.Text = ""
                            Me.LbDes3.Text = ""
                        End If
                        mySqldr.Close()
                    End If
                End If

                ' Closes the shared reader even when neither branch ran, before the connection
                ' closes.
                If mySqldr IsNot Nothing Then mySqldr.Close()
            End With
            myConn.Close()
        Catch ex As Exception
            ' Open and query errors alike end here as a warning box.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        ' PrintData receives "P" for printing and "D" for designing.
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
End Class
