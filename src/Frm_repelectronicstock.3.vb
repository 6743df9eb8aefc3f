' Looks up a typed code in one of three tables and shows the stored code and its description on
' the report form's active tab. ShowData builds a connection and command for the provider picked
' by myDatabasetype, opens the connection from myStrConn, and runs a one-parameter SELECT. The tab
' index picks which text box and label receive the result, and the checked radio button picks the
' table. It shares the form-level myConn, myCmd and mySqldr, so each call replaces the connection
' and command left by an earlier call.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_repelectronicstock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the code box and description label of the selected tab from the first row matching
    ''' SeekCode. An unknown code blanks both controls, and an empty code returns at once, leaving
    ''' them unchanged.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        Dim mSql As String
        Dim myOleDbDataReader As System.Data.OleDb.OleDbDataReader
        Dim mySQlDataReader As SqlClient.SqlDataReader
        Dim mySQLConnectionDataReader As MySqlDataReader
        Dim mParam As String
        ' The empty check runs before any connection is created, so a blank entry never reaches
        ' the database.
        If SeekCode.Length = 0 Then
            Exit Sub
        End If
        ' Provider codes are 0 for OleDb, 1 for SQL Server client and 2 for MySQL. Any other value
        ' creates no new objects, and the code below uses whatever myConn and myCmd already hold.
        Select Case myDatabasetype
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
        ' OleDb binds parameters by position with "?", so the name passed to AddWithValue is not
        ' used for matching. The other two providers match the "@SeekCode" name, which must equal
        ' the name added to Parameters.
        If myDatabasetype = 0 Then
            mParam = "?"
        Else
            mParam = "@SeekCode"
        End If
        mSql = ""
        Try
            With myConn
                ' The connection is closed first if it is open, because a connection string cannot
                ' be changed while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Tab 0 writes to TxtCodebegin1 and LbDes, and tab 1 writes to TxtCodebegin2 and
            ' LbDes2. For any other tab index, no query runs.
            If TabControl.SelectedIndex = 0 Then
                ' The radio checks are separate If blocks rather than ElseIf. If more than one is
                ' checked, each runs in turn and the later lookup overwrites the earlier result.
                If RadioButton1.Checked = True Then
                    mSql = "Select * From Electronic_part Where Electronic_code=" & mParam
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        ' Clearing stops parameters from an earlier lookup from piling up on the
                        ' command, because the same command object is reused.
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@SeekCode", SeekCode)
                        mySqldr = .ExecuteReader
                    End With
                    ' Read moves to the first row. HasRows then tells whether any row matched, so
                    ' with duplicate codes only the first row is shown.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The code box is rewritten with the stored value, so it shows the code as
                        ' the table holds it.
                        TxtCodebegin1.Text = mySqldr!Electronic_code
                        ' The IsDBNull test comes first, and AndAlso stops the string comparison
                        ' from running on a DBNull value, which would throw. Null and empty
                        ' descriptions both give an empty label.
                        If Not IsDBNull(mySqldr!Electronic_part) AndAlso mySqldr!Electronic_part <> "" Then
                            LbDes.Text = mySqldr!Electronic_part
                        Else
                            LbDes.Text = ""
                        End If
                    Else
                        TxtCodebegin1.Text = ""
                        LbDes.Text = ""
                    End If
                    ' The reader must be closed before the next branch executes another reader on
                    ' the same connection.
                    mySqldr.Close()
                End If
                If RadioButton2.Checked = True Then
                    mSql = "Select * From Electronic_brand Where Electronic_brandcode=" & mParam
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@SeekCode", SeekCode)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtCodebegin1.Text = mySqldr!Electronic_brandcode
                        If Not IsDBNull(mySqldr!Electronic_brand) AndAlso mySqldr!Electronic_brand <> "" Then
                            LbDes.Text = mySqldr!Electronic_brand
                        Else
                            LbDes.Text = ""
                        End If
                    Else
                        TxtCodebegin1.Text = ""
                        LbDes.Text = ""
                    End If
                    mySqldr.Close()
                End If
                ' RadioButton4 and RadioButton27 both search the Locationcode table and show its
                ' Locationdes column.
                If RadioButton4.Checked = True Or RadioButton27.Checked = True Then
                    mSql = "Select * From Locationcode Where Locationcode=" & mParam
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@SeekCode", SeekCode)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtCodebegin1.Text = mySqldr!Locationcode
                        If Not IsDBNull(mySqldr!Locationdes) AndAlso mySqldr!Locationdes <> "" Then
                            LbDes.Text = mySqldr!Locationdes
                        Else
                            LbDes.Text = ""
                        End If
                    Else
                        TxtCodebegin1.Text = ""
                        LbDes.Text = ""
                    End If
                    mySqldr.Close()
                End If
            ElseIf TabControl.SelectedIndex = 1 Then
                ' The second tab repeats the first tab's three lookups, with RadioButton8 for
                ' parts, RadioButton9 for brands and RadioButton11 for locations.
                If RadioButton8.Checked = True Then
                    mSql = "Select * From Electronic_part Where Electronic_code=" & mParam
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@SeekCode", SeekCode)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtCodebegin2.Text = mySqldr!Electronic_code
                        If Not IsDBNull(mySqldr!Electronic_part) AndAlso mySqldr!Electronic_part <> "" Then
                            LbDes2.Text = mySqldr!Electronic_part
                        Else
                            LbDes2.Text = ""
                        End If
                    Else
                        TxtCodebegin2.Text = ""
                        LbDes2.Text = ""
                    End If
                    mySqldr.Close()
                End If
                If RadioButton9.Checked = True Then
                    mSql = "Select * From Electronic_brand Where Electronic_brandcode=" & mParam
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@SeekCode", SeekCode)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtCodebegin2.Text = mySqldr!Electronic_brandcode
                        If Not IsDBNull(mySqldr!Electronic_brand) AndAlso mySqldr!Electronic_brand <> "" Then
                            LbDes2.Text = mySqldr!Electronic_brand
                        Else
                            LbDes2.Text = ""
                        End If
                    Else
                        TxtCodebegin2.Text = ""
                        LbDes2.Text = ""
                    End If
                    mySqldr.Close()
                End If

                If RadioButton11.Checked = True Then
                    mSql = "Select * From Locationcode Where Locationcode=" & mParam
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@SeekCode", SeekCode)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtCodebegin2.Text = mySqldr!Locationcode
                        If Not IsDBNull(mySqldr!Locationdes) AndAlso mySqldr!Locationdes <> "" Then
                            LbDes2.Text = mySqldr!Locationdes
                        Else
                            LbDes2.Text = ""
                        End If
                    Else
                        TxtCodebegin2.Text = ""
                        LbDes2.Text = ""
                    End If
                    mySqldr.Close()
                End If
            End If
            ' Closes whatever reader mySqldr holds last, before the connection is released.
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' Any failure, whether in opening, querying or reading a field, shows mErrorMsg
            ' followed by the exception text. The catch then closes the connection, so it is not
            ' left open after an error.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try


    End Sub
End Class
