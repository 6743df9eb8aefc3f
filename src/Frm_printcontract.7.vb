' Fills the guarantor fields of the contract print form from the database whenever a guarantor ID
' is picked in ComboSecuID. ChangeSecure builds connection and command objects for the provider
' chosen by myDatabasetype, opens them with myStrConn and runs two lookups in turn: the guarantor
' row from Arcardsecure or Arcreditsecure, chosen by ComboCardtype, then the matching Arhistory
' row. SetTextParameter gives each lookup its single parameter on the shared myCmd. myConn, myCmd
' and mySqldr are shared state that each lookup overwrites, so the queries run one after another
' with the reader closed in between.
Imports DevExpress.XtraCharts
Partial Public Class Frm_printcontract
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ComboSecuID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboSecuID.SelectedIndexChanged
        ' Every change of selection reloads the guarantor fields, including one made from code, so
        ' setting the index programmatically also queries the database.
        Call ChangeSecure()
    End Sub
    Private Sub SetTextParameter(ByVal name As String, ByVal value As String)
        Dim prm As Object = myCmd.CreateParameter()
        prm.ParameterName = name
        prm.Value = value
        myCmd.Parameters.Clear()
        myCmd.Parameters.Add(prm)
    End Sub
    Private Sub ChangeSecure()
        ' Each call builds fresh objects for the configured provider. A value other than 0, 1 or 2
        ' leaves whatever myConn and myCmd already held.
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1  'SQL
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim sql As String = ""
        Dim Sqldr As OleDb.OleDbDataReader
        Dim Sqldr_Sql As SqlClient.SqlDataReader
        Dim Sqldr_My As MySql.Data.MySqlClient.MySqlDataReader

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' ConnectionString can only be set on a closed connection, so an open one is
                ' closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '' ตรวจสอบตาราง หลักประกัน
            If ComboCardtype.SelectedIndex = 0 Then 'บุคคลธรรมดา
                ' Index 0 reads from Arcardsecure. Any other index, including -1 when nothing is
                ' selected, goes to the Arcreditsecure branch.
                sql = "Select * From Arcardsecure Where SecuID = @SecuID "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sql
                    .Connection = myConn
                    Call SetTextParameter("@SecuID", ComboSecuID.Text)
                    mySqldr = .ExecuteReader
                End With
                ' Only the first row is used, so a duplicate SecuID shows whichever match the
                ' database returns first.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' Columns are copied straight into text boxes. A NULL column raises an
                    ' exception that the Catch reports, and the remaining fields keep their old
                    ' values.
                    TxtIDCard2.Text = mySqldr.Item("SecuID")
                    TxtArtitle2.Text = mySqldr.Item("Secutitle")
                    TxtArname2.Text = mySqldr.Item("Secuname")
                    ' The reader is closed before the next ExecuteReader because the shared
                    ' connection serves one open reader at a time.
                    mySqldr.Close()
                    sql = "Select * From Arhistory Where IDCard = @IDCard "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        ' Arhistory.IDCard is matched against the SecuID just copied, so the
                        ' guarantor's ID also serves as the customer history key.
                        Call SetTextParameter("@IDCard", TxtIDCard2.Text)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtAraddr1_raw2.Text = mySqldr.Item("Araddr1_raw")
                        TxtAraddr2_raw2.Text = mySqldr.Item("Araddr2_raw")
                        TxtArage2.Value = mySqldr.Item("Arage")
                        TxtCarddes2.Text = mySqldr.Item("Carddes")
                    Else
                        TxtAraddr1_raw2.Text = ""
                        TxtAraddr2_raw2.Text = ""
                        ' Zero marks an unknown age on the numeric control.
                        TxtArage2.Value = 0
                        TxtCarddes2.Text = ""
                    End If
                    mySqldr.Close()
                Else
                    ' No guarantor clears ID, title and name together with the address, age and
                    ' card fields.
                    TxtIDCard2.Text = ""
                    TxtArtitle2.Text = ""
                    TxtArname2.Text = ""
                    TxtAraddr1_raw2.Text = ""
                    TxtAraddr2_raw2.Text = ""
                    TxtArage2.Value = 0
                    TxtCarddes2.Text = ""
                End If
                mySqldr.Close()

            Else 'บริษัท
                ' This branch does the same two-step lookup, but the guarantor row comes from
                ' Arcreditsecure.
                sql = "Select * From Arcreditsecure Where SecuID = @SecuID "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sql
                    .Connection = myConn
                    Call SetTextParameter("@SecuID", ComboSecuID.Text)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtIDCard2.Text = mySqldr.Item("SecuID")
                    TxtArtitle2.Text = mySqldr.Item("Secutitle")
                    TxtArname2.Text = mySqldr.Item("Secuname")
                    mySqldr.Close()
                    sql = "Select * From Arhistory Where IDCard = @IDCard "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        Call SetTextParameter("@IDCard", TxtIDCard2.Text)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtAraddr1_raw2.Text = mySqldr.Item("Araddr1_raw")
                        TxtAraddr2_raw2.Text = mySqldr.Item("Araddr2_raw")
                        TxtArage2.Value = mySqldr.Item("Arage")
                        TxtCarddes2.Text = mySqldr.Item("Carddes")
                    Else
                        TxtAraddr1_raw2.Text = ""
                        TxtAraddr2_raw2.Text = ""
                        TxtArage2.Value = 0
                        TxtCarddes2.Text = ""
                    End If
                    mySqldr.Close()
                Else
                    TxtIDCard2.Text = ""
                    TxtArtitle2.Text = ""
                    TxtArname2.Text = ""
                    TxtAraddr1_raw2.Text = ""
                    TxtAraddr2_raw2.Text = ""
                    TxtArage2.Value = 0
                    TxtCarddes2.Text = ""

                End If
                mySqldr.Close()

            End If
            myConn.Close()

        Catch ex As Exception
            ' Errors are shown, not rethrown. On failure the connection is closed here.
            MessageBox.Show(mErrorMsg & ex.Message.ToString, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' The default cursor comes back on both the success and the error path.
            Cursor.Current = Cursors.Default
        End Try

    End Sub

End Class
