' Looks up records for the car form. A location code is fetched through whichever ADO.NET provider
' MyDatabasetype selects, and a car is loaded with ShowCar either from a search dialog or when the
' user leaves the machine-number box; the dialog passes its choice back through the shared field
' myFormParameterStrA.
Partial Public Class Frm_car
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the shared myConn and myCmd for the current database type on every call, so nothing
    ''' from a previous lookup is reused.
    ''' </summary>
    Private Sub ShowLocationcode(ByVal SeekCode As String)
        Select Case MyDatabasetype
            Case DatabaseEnum.Access_DB
                myConn = New System.Data.OleDb.OleDbConnection()
                myCmd = New System.Data.OleDb.OleDbCommand
            Case DatabaseEnum.MsSQL_DB
                myConn = New System.Data.SqlClient.SqlConnection()
                myCmd = New System.Data.SqlClient.SqlCommand
            Case DatabaseEnum.MySQL_DB
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim TbnSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            TbnSql = "Select * From Locationcode Where Locationcode=@Locationcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = TbnSql
                .Parameters.AddWithValue("@Locationcode", SeekCode)
                .Connection = MyConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' Only the first matching row is copied; when nothing matches, both location text
            ' boxes keep their previous contents.
            If mySqldr.HasRows = True Then
                TxtCar_locationcode.Text = mySqldr("Locationcode")
                TxtCar_locationdes.Text = mySqldr("Locationdes")
            End If
            myConn.Close()
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnSeekCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCar.Click
        Dim f As New Frm_seekcar
        f.Location = New Point(129, 101)

        f.ShowDialog(Me)
        f.Dispose()
        ' The shared value left after the dialog closes is the selected code; blank or
        ' whitespace-only means no selection.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowCar(myFormParameterStrA)
        End If

        TxtCar_machineno.Focus()  
    End Sub

    Private Sub TxtCar_machineno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCar_machineno.Leave
        ' Any non-empty text triggers the lookup, including whitespace.
        If TxtCar_machineno.Text.Length > 0 Then
            ShowCar(TxtCar_machineno.Text)
        End If
    End Sub


End Class
