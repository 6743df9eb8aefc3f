' Looks up one code the user entered and shows the matching record's code and description on the
' report form. The selected tab and radio button decide which table is queried (Other_part or
' Locationcode) and which text box and label receive the result. The module-level myDatabasetype
' picks the back end (OleDb, SQL Server or MySQL), and each lookup builds a connection and command
' of that provider. The shared fields myConn, myCmd and mySqldr are reused, so the connection is
' opened and closed within each call. The print and design toolbar buttons both hand off to
' PrintData, each with a one-letter mode.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_repotherstock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the selected code box and description label from the database. Clears both when the
    ''' code is not found. Leaves the form untouched when SeekCode is empty.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        Dim mSqlstr As String
        Dim msDataReader As OleDbDataReader
        Dim msDataReaderSql As SqlDataReader
        Dim msDataReaderMySql As MySqlDataReader
        Dim ex As Exception
        Dim mParam As String
        Dim mSeekParam As Object

        ' Returns before any connection is made, so an empty code never clears the current text
        ' boxes or labels.
        If SeekCode.Length = 0 Then Exit Sub

        ' Only the values 0 (OleDb), 1 (SqlClient) and 2 (MySqlClient) are handled. The connection
        ' and command must come from the same provider so that the command can run on the
        ' connection.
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
        mSqlstr = ""

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()

            myConn.ConnectionString = myStrConn

            myConn.Open()

            ' OleDb binds parameters by position and needs a bare ? placeholder. SqlClient and
            ' MySqlClient bind by name, so their SQL text must contain @SeekCode to match the
            ' parameter name set below.
            If myDatabasetype = 0 Then mParam = "?" Else mParam = "@SeekCode"
            ' CreateParameter yields a parameter of the command's own provider type. It is held as
            ' Object, so the property sets below are late-bound.
            mSeekParam = myCmd.CreateParameter()
            mSeekParam.ParameterName = "@SeekCode"
            mSeekParam.Value = SeekCode
            ' Clearing first leaves exactly one parameter on the reused command, which fits every
            ' query below because each has a single placeholder.
            myCmd.Parameters.Clear()
            myCmd.Parameters.Add(mSeekParam)

            ' หน่วยนับสินค้า 
            If TabControl.SelectedIndex = 0 Then

                ' สินค้า
                If RadioButton1.Checked Then

                    ' Tab 0 with RadioButton1 looks up the start of the Other_part code range.
                    mSqlstr = "Select * From Other_part Where Other_code=" & mParam

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSqlstr
                        .Connection = myConn
                        ' Each ExecuteReader replaces the shared mySqldr, and each branch closes
                        ' it before the next branch can run another query.
                        mySqldr = .ExecuteReader
                    End With

                    ' Open table  
                    mySqldr.Read()

                    ' The return value of Read is not checked; HasRows decides. For example,
                    ' SeekCode "A01" matching a row copies that row's code into TxtCodebegin1 and
                    ' its description into LbDes, while no match blanks both.
                    If mySqldr.HasRows = True Then
                        TxtCodebegin1.Text = mySqldr.Item("Other_code")
                        ' AndAlso stops the test at DBNull, so a null description is never
                        ' compared with "" and falls through to an empty label.
                        If mySqldr.Item("Other_part") IsNot DBNull.Value AndAlso mySqldr.Item("Other_part") <> "" Then
                            LbDes.Text = mySqldr.Item("Other_part")
                        Else
                            LbDes.Text = ""
                        End If
                    Else
                        TxtCodebegin1.Text = ""
                        LbDes.Text = ""
                    End If
                    ' The reader must be closed before the same connection can run another
                    ' command. Otherwise a later branch whose radio button is also checked would
                    ' fail.
                    mySqldr.Close()
                End If

                ' คลังสินค้า
                If RadioButton2.Checked Or RadioButton13.Checked Then
                    ' Either RadioButton2 or RadioButton13 triggers the Locationcode lookup. Both
                    ' fill the same start box and LbDes.
                    mSqlstr = "Select * From Locationcode Where Locationcode=" & mParam

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSqlstr
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With

                    ' Open table  
                    mySqldr.Read()

                    If mySqldr.HasRows = True Then
                        TxtCodebegin1.Text = mySqldr.Item("Locationcode")
                        If mySqldr.Item("Locationdes") IsNot DBNull.Value AndAlso mySqldr.Item("Locationdes") <> "" Then
                            LbDes.Text = mySqldr.Item("Locationdes")
                        Else
                            LbDes.Text = ""
                        End If
                    Else
                        TxtCodebegin1.Text = ""
                        LbDes.Text = ""
                    End If
                    mySqldr.Close()
                End If

                ' สินค้า
                If RadioButton5.Checked Then

                    ' RadioButton5 queries the same table as RadioButton1 but fills the end box
                    ' TxtCodeend1. It writes to the same LbDes, so the label shows the last lookup
                    ' made.
                    mSqlstr = "Select * From Other_part Where Other_code=" & mParam

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSqlstr
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With

                    ' Open table  
                    mySqldr.Read()

                    If mySqldr.HasRows = True Then
                        TxtCodeend1.Text = mySqldr.Item("Other_code")
                        If mySqldr.Item("Other_part") IsNot DBNull.Value AndAlso mySqldr.Item("Other_part") <> "" Then
                            LbDes.Text = mySqldr.Item("Other_part")
                        Else
                            LbDes.Text = ""
                        End If
                    Else
                        TxtCodeend1.Text = ""
                        LbDes.Text = ""
                    End If
                    mySqldr.Close()
                End If


            Else
                ' กลุ่ม หมวดสินค้า
                If TabControl.SelectedIndex = 1 Then

                    ' สินค้า
                    If RadioButton6.Checked Then

                        ' Tab 1 repeats the tab 0 pattern using the controls with the 2 suffix:
                        ' TxtCodebegin2, TxtCodeend2 and LbDes2.
                        mSqlstr = "Select * From Other_part Where Other_code=" & mParam

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSqlstr
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With

                        ' Open table  
                        mySqldr.Read()

                        If mySqldr.HasRows = True Then
                            TxtCodebegin2.Text = mySqldr.Item("Other_code")
                            If mySqldr.Item("Other_part") IsNot DBNull.Value AndAlso mySqldr.Item("Other_part") <> "" Then
                                LbDes2.Text = mySqldr.Item("Other_part")
                            Else
                                LbDes2.Text = ""
                            End If
                        Else
                            TxtCodebegin2.Text = ""
                            LbDes2.Text = ""
                        End If
                        mySqldr.Close()
                    End If

                    ' คลังสินค้า
                    If RadioButton7.Checked Then

                        ' Location lookup for the start box of tab 1, driven only by RadioButton7.
                        mSqlstr = "Select * From Locationcode Where Locationcode=" & mParam

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSqlstr
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With

                        ' Open table  
                        mySqldr.Read()

                        If mySqldr.HasRows = True Then
                            TxtCodebegin2.Text = mySqldr.Item("Locationcode")
                            If mySqldr.Item("Locationdes") IsNot DBNull.Value AndAlso mySqldr.Item("Locationdes") <> "" Then
                                LbDes2.Text = mySqldr.Item("Locationdes")
                            Else
                                LbDes2.Text = ""
                            End If
                        Else
                            TxtCodebegin2.Text = ""
                            LbDes2.Text = ""
                        End If
                        mySqldr.Close()
                    End If

                    ' สินค้า
                    If RadioButton10.Checked Then

                        ' RadioButton10 fills the end box of tab 1 from Other_part and shares
                        ' LbDes2 with the start lookups.
                        mSqlstr = "Select * From Other_part Where Other_code=" & mParam

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSqlstr
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With

                        ' Open table  
                        mySqldr.Read()

                        If mySqldr.HasRows = True Then
                            TxtCodeend2.Text = mySqldr.Item("Other_code")
                            If mySqldr.Item("Other_part") IsNot DBNull.Value AndAlso mySqldr.Item("Other_part") <> "" Then
                                LbDes2.Text = mySqldr.Item("Other_part")
                            Else
                                LbDes2.Text = ""
                            End If
                        Else
                            TxtCodeend2.Text = ""
                            LbDes2.Text = ""
                        End If
                        mySqldr.Close()
                    End If

                End If
            End If

            ' Closes the reader again after whichever branch ran, then closes the connection, so
            ' no connection stays open between calls.
            mySqldr.Close()
            myConn.Close()

        Catch ex
            ' Any provider or conversion error is shown after the mErrorMsg prefix, and the
            ' connection is closed before the method returns.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Passes mode "P" to PrintData, which decides what that mode does.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    ''' <summary>
    ''' Passes mode "D" to the same PrintData routine that the print button uses.
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

End Class
