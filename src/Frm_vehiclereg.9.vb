' Fills the owner and occupant sections of the vehicle registration form from the Arhistory table.
' A lookup starts in one of two ways. The search button opens a dialog, and the chosen code is
' read back from myFormParameterStrA after the dialog closes. Leaving a code box also starts a
' lookup. Both paths call ShowArhistory with a tag, "OW" for the owner boxes or "OC" for the
' occupant boxes, and it copies the first matching row into that set; the copy button mirrors
' owner boxes into occupant boxes without any query.
Partial Public Class Frm_vehiclereg
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nationality is copied here too, but a later occupant lookup never sets it, so the copied
    ''' nationality survives that lookup.
    ''' </summary>
    Private Sub BtnCopyOwn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCopyOwn.Click
        TxtVehicle_occupantcode.Text = TxtVehicle_ownercode.Text
        TxtVehicle_occupanttitle.Text = TxtVehicle_ownertitle.Text
        TxtVehicle_occupant.Text = TxtVehicle_ownername.Text
        TxtVehicle_occupantreg.Text = TxtVehicle_ownerreg.Text
        TxtVehicle_occupantbirthday.Text = TxtVehicle_birthday.Text
        TxtVehicle_occupantnationality.Text = TxtVehicle_nationality.Text
        TxtVehicle_occupantaddr1.Text = TxtVehicle_addr1.Text
        TxtVehicle_occupantaddr2.Text = TxtVehicle_addr2.Text
        TxtVehicle_occupanttel.Text = TxtVehicle_tel.Text
    End Sub

    Private Sub BtnVehicle_ownercode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVehicle_ownercode.Click
        Dim mfrm As New Frm_seekarhistory
        mfrm.Location = New System.Drawing.Point(129, 101)
        mfrm.ShowDialog(Me)
        mfrm.Dispose()
        ' The dialog is modal, so this check runs only after it closes; a blank or whitespace-only
        ' value means nothing was picked and no lookup runs.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowArhistory(myFormParameterStrA, "OW")
        End If
    End Sub

    Private Sub TxtVehicle_ownercode_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TxtVehicle_ownercode.Leave
        ' Unlike the button path, the text is not trimmed, so a box holding only spaces still
        ' starts a lookup.
        If TxtVehicle_ownercode.Text.Length > 0 Then
            ShowArhistory(TxtVehicle_ownercode.Text, "OW")
        End If
    End Sub

    ''' <summary>
    ''' SeekCode is matched against IDCard. Any mType other than "OW" or "OC" reads the row but
    ''' changes nothing, and when no row matches, the boxes keep their current text.
    ''' </summary>
    Private Sub ShowArhistory(ByVal SeekCode As String, ByVal mType As String)
        ' Each listed database type gets fresh provider objects in the shared myConn and myCmd;
        ' any other type leaves them as they were.
        Select Case myDatabasetype
            Case enumDatabasetype.Access2003
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case enumDatabasetype.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case enumDatabasetype.MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim myDS As DataSet
        Dim StrSql As String = ""
        Dim myOleDbDatareader As OleDb.OleDbDataReader
        Dim mySqlDatareader As SqlClient.SqlDataReader
        Dim myMySqlDatareader As MySql.Data.MySqlClient.MySqlDataReader
        Try
            With myConn
                ' The connection is closed first because its connection string can't be changed
                ' while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim StrParam As String = "@IDCard"
            ' Access uses positional markers, so for Access the text becomes "Select * From
            ' Arhistory Where IDCard=? ", while the other providers use the named @IDCard.
            If myDatabasetype = enumDatabasetype.Access2003 Then StrParam = "?"
            StrSql = "Select * From Arhistory Where IDCard=" & StrParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
                ' The parameter comes from the provider-specific command, so it matches whichever
                ' provider was chosen; it is held as Object and set through late binding.
                Dim myParam As Object = .CreateParameter()
                myParam.ParameterName = "@IDCard"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqlDr = .ExecuteReader
            End With
            ' Only the first row is used; further rows with the same IDCard are ignored.
            mySqlDr.Read()
            If mySqlDr.HasRows = True Then
                If mType = "OW" Then
                    ' IDCard fills both the code box and the registration box.
                    TxtVehicle_ownercode.Text = mySqlDr.Item("IDCard")
                    TxtVehicle_ownertitle.Text = mySqlDr.Item("Artitle")
                    TxtVehicle_ownername.Text = mySqlDr.Item("Arname")
                    TxtVehicle_ownerreg.Text = mySqlDr.Item("IDCard")
                    TxtVehicle_birthday.Text = mySqlDr.Item("Arbirthday")
                    TxtVehicle_addr1.Text = mySqlDr.Item("Araddr1")
                    TxtVehicle_addr2.Text = mySqlDr.Item("Araddr2")
                    TxtVehicle_tel.Text = mySqlDr.Item("Artel")
                ElseIf mType = "OC" Then
                    TxtVehicle_occupantcode.Text = mySqlDr.Item("IDCard")
                    TxtVehicle_occupanttitle.Text = mySqlDr.Item("Artitle")
                    TxtVehicle_occupant.Text = mySqlDr.Item("Arname")
                    TxtVehicle_occupantreg.Text = mySqlDr.Item("IDCard")
                    TxtVehicle_occupantbirthday.Text = mySqlDr.Item("Arbirthday")
                    TxtVehicle_occupantaddr1.Text = mySqlDr.Item("Araddr1")
                    TxtVehicle_occupantaddr2.Text = mySqlDr.Item("Araddr2")
                    TxtVehicle_occupanttel.Text = mySqlDr.Item("Artel")
                End If
            End If
            mySqlDr.Close()
            myConn.Close()
        Catch ex As Exception
            ' Failures in opening, querying or reading all land here, with mErrorMsg prefixed to
            ' the exception text.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnVehicle_occupantcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVehicle_occupantcode.Click
        Dim mfrm As New Frm_seekarhistory
        mfrm.Location = New System.Drawing.Point(129, 101)
        mfrm.ShowDialog(Me)
        mfrm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ' Same flow as the owner button, but the "OC" tag sends the row to the occupant boxes.
            ShowArhistory(myFormParameterStrA, "OC")
        End If
    End Sub

    Private Sub TxtVehicle_occupantcode_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TxtVehicle_occupantcode.Leave
        ' Whenever focus leaves a non-empty occupant code box, the typed code is looked up, and a
        ' match overwrites the occupant boxes.
        If TxtVehicle_occupantcode.Text.Length > 0 Then
            ShowArhistory(TxtVehicle_occupantcode.Text, "OC")
        End If
    End Sub

End Class
