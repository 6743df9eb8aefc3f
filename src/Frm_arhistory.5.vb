' Edits an existing Arhistory record, keyed by the ID card text box, after permission, input and
' confirmation checks. It builds the shared connection, command and type objects for the provider
' chosen by myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL), then checks that the row exists.
' Inside one ReadCommitted transaction it rewrites the text and numeric columns, writes the
' picture through a parameterized UPDATE, and writes an "E" log entry. The transaction is
' committed only after all three steps succeed, and any exception is reported and rolled back. The
' form-level fields myConn, myCmd, myTr, mySqldr and myDbType are reassigned here, so their
' earlier contents are lost.
#Region "Imports"
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
#End Region

Partial Public Class Frm_arhistory
    Inherits System.Windows.Forms.Form

#Region "Edit Data"
    Private Sub EditData()
        ' Users without edit rights leave silently, with no message.
        If mCanedit = "N" Then
            Return
        End If
        ' A blank or all-space ID card cannot match a row, so the edit stops before any connection
        ' is opened.
        If Trim(TxtIDCard.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Return
        End If

        ' Only the values 0, 1 and 2 create objects; any other value leaves the fields as they
        ' were before this call.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
                myDbType = New OleDbType
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
                myDbType = New SqlDbType
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myDbType = New MySqlDbType
        End Select

        Dim mySqlupdate As String = ""
        ' Escapes a value for a quoted SQL literal. Nothing becomes an empty string. On MySQL,
        ' backslashes are doubled first because MySQL treats them as escapes, and then every
        ' single quote is doubled. For example, O'Neil becomes O''Neil, and on MySQL a\b becomes
        ' a\\b.
        Dim sqlText As Func(Of String, String) = Function(v As String) As String
                                                     Dim s As String = If(v, "")
                                                     If myDatabasetype = 2 Then s = s.Replace("\", "\\")
                                                     Return s.Replace("'", "''")
                                                 End Function
        Try
            With myConn
                ' The connection is shared with other form methods, so an open one is closed
                ' before the connection string is reassigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '---- Check record before saved
            mySqlupdate = "Select * From  Arhistory" & _
                            " Where IDCard='" & sqlText(TxtIDCard.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlupdate
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' HasRows is checked after Read, so an ID card with no row shows the not-found
            ' message. The Return still passes through Finally, which resets the title and closes
            ' the connection.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Return
            End If
            ' The reader must be closed before the transaction starts and further commands run on
            ' the same connection.
            mySqldr.Close()
            '--- Update record

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            '---- Update
            '----------------------------------------------------------------------
            Dim mImage() As Byte
            ' New picture bytes are read only when a file path has been chosen.
            If Trim(mPathfile).Length > 0 Then
                mImage = File.ReadAllBytes(mPathfile)
            End If
            '---- Update table Customer
            mySqlupdate = "Update Arhistory Set "
            mySqlupdate += "Cardtype='" & sqlText(TxtCardtype.Text) & "',"
            mySqlupdate += "Carddes='" & sqlText(TxtCarddes.Text) & "',"
            ' Dates are passed through CheckDate before they are quoted. Numeric fields such as
            ' Arage below are concatenated unquoted from the control values.
            mySqlupdate += "Cardexp='" & CheckDate(TxtCardexp.DateTime) & "',"
            mySqlupdate += "Artitle='" & sqlText(TxtArtitle.Text) & "',"
            mySqlupdate += "Arname='" & sqlText(TxtArname.Text) & "',"
            mySqlupdate += "Arnickname='" & sqlText(TxtArnickname.Text) & "',"
            mySqlupdate += "Arbirthday='" & CheckDate(TxtArbirthday.DateTime) & "',"
            mySqlupdate += "Arage=" & TxtArage.Value & ","
            ' Only the first character of the combo text is stored. For example, text starting
            ' with M saves M.
            mySqlupdate += "Arsex='" & sqlText(Mid(ComboArsex.Text, 1, 1)) & "',"
            mySqlupdate += "Arsalary=" & TxtArsalary.Value & ","
            mySqlupdate += "Arincome=" & TxtArincome.Value & ","
            mySqlupdate += "Totalincome=" & TxtTotalincome.Value & ","
            mySqlupdate += "Aroccupation='" & sqlText(TxtAroccupation.Text) & "',"
            mySqlupdate += "Artaxid='" & sqlText(TxtArtaxid.Text) & "',"
            mySqlupdate += "Arbranchcode='" & sqlText(TxtArbranchcode.Text) & "',"
            mySqlupdate += "Armarriestatus='" & sqlText(Mid(ComboArmarriestatus.Text, 1, 1)) & "',"
            mySqlupdate += "Armarrietitle='" & sqlText(TxtArmarrietitle.Text) & "',"
            mySqlupdate += "Armarriename='" & sqlText(TxtArmarriename.Text) & "',"
            mySqlupdate += "Archild=" & TxtArchild.Value & ","
            mySqlupdate += "Araddr1='" & sqlText(TxtAraddr.Text) & "',"
            mySqlupdate += "Araddr2='" & sqlText(TxtAraddr2.Text) & "',"
            mySqlupdate += "Artel='" & sqlText(TxtArtel.Text) & "',"
            mySqlupdate += "Arfax='" & sqlText(TxtArfax.Text) & "',"
            mySqlupdate += "Armail='" & sqlText(TxtArmail.Text) & "',"
            mySqlupdate += "Araddr1_raw='" & sqlText(TxtAraddr1_raw.Text) & "',"
            mySqlupdate += "Araddr2_raw='" & sqlText(TxtAraddr2_raw.Text) & "',"
            mySqlupdate += "Araddr1_office='" & sqlText(TxtAraddr1_office.Text) & "',"
            mySqlupdate += "Araddr2_office='" & sqlText(TxtAraddr2_office.Text) & "',"
            mySqlupdate += "Artel_office='" & sqlText(TxtArtel_office.Text) & "',"
            mySqlupdate += "Arfax_office='" & sqlText(TxtArfax_office.Text) & "',"
            mySqlupdate += "SMS='" & sqlText(TxtSMS.Text) & "',"
            mySqlupdate += "Arhome='" & sqlText(Mid(ComboArhome.Text, 1, 1)) & "',"
            mySqlupdate += "Arlevel='" & sqlText(Mid(ComboArlevel.Text, 1, 1)) & "',"
            mySqlupdate += "Senddoc='" & sqlText(Mid(ComboSenddoc.Text, 1, 1)) & "',"
            mySqlupdate += "Comments='" & sqlText(TxtComments.Text) & "',"
            mySqlupdate += "Latitude='" & sqlText(TxtLatitude.Text) & "',"
            mySqlupdate += "Longitude='" & sqlText(TxtLongitude.Text) & "' "
            ' The same escaped ID card that passed the existence check selects the row to update.
            mySqlupdate += " Where IDCard='" & sqlText(TxtIDCard.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlupdate
                .Connection = myConn
                ' The command must carry the open transaction, or the provider rejects it while a
                ' transaction is pending on the connection.
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            '---- Save Image
            Select Case myDatabasetype
                ' The picture uses a separate parameterized UPDATE so the binary value is never
                ' turned into SQL text. It stores one of three values: the newly read file bytes,
                ' DBNull when the picture box is empty, or mBitConvert otherwise.
                Case 0
                    mySqlupdate = "Update Arhistory Set "
                    mySqlupdate += "Arpicture=Arpictures "
                    mySqlupdate += "Where IDCard=IDCards "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySqlupdate
                        .Connection = myConn
                        If mPathfile.Length > 0 Then
                            ' OleDb binds parameters by the order they are added, so Arpictures
                            ' must be added before IDCards to match their order in the statement.
                            .Parameters.Add("Arpictures", myDbType.Binary, mImage.Length).Value = mImage
                        Else
                            If Picture.Image Is Nothing Then
                                .Parameters.Add("Arpictures", myDbType.Binary).Value = DBNull.Value
                            Else
                                .Parameters.Add("Arpictures", myDbType.Binary, mBitConvert.Length).Value = mBitConvert
                            End If
                        End If
                        .Parameters.Add("IDCards", myDbType.VarChar, 30).Value = TxtIDCard.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Dispose()
                    End With
                ' SQL Server takes named parameters with the @ prefix, and the picture is sent as
                ' the Image type.
                Case 1
                    mySqlupdate = "Update Arhistory Set "
                    mySqlupdate += "Arpicture=@Arpictures "
                    mySqlupdate += "Where IDCard=@IDCards "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySqlupdate
                        .Connection = myConn
                        If mPathfile.Length > 0 Then
                            .Parameters.Add("@Arpictures", myDbType.Image, mImage.Length).Value = mImage
                        Else
                            If Picture.Image Is Nothing Then
                                .Parameters.Add("@Arpictures", myDbType.Image).Value = DBNull.Value
                            Else
                                .Parameters.Add("@Arpictures", myDbType.Image, mBitConvert.Length).Value = mBitConvert
                            End If
                        End If
                        .Parameters.Add("@IDCards", myDbType.VarChar, 30).Value = TxtIDCard.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Dispose()
                    End With
                ' MySQL uses named @ parameters, and the picture is sent as LongBlob.
                Case 2
                    mySqlupdate = "Update Arhistory Set "
                    mySqlupdate += "Arpicture=@Arpictures "
                    mySqlupdate += "Where IDCard=@IDCards "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySqlupdate
                        .Connection = myConn
                        If mPathfile.Length > 0 Then
                            .Parameters.Add("@Arpictures", myDbType.LongBlob, mImage.Length).Value = mImage
                        Else
                            If Picture.Image Is Nothing Then
                                .Parameters.Add("@Arpictures", myDbType.LongBlob).Value = DBNull.Value
                            Else
                                .Parameters.Add("@Arpictures", myDbType.LongBlob, mBitConvert.Length).Value = mBitConvert
                            End If
                        End If
                        .Parameters.Add("@IDCards", myDbType.VarChar, 30).Value = TxtIDCard.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Dispose()
                    End With
            End Select
            '---- Save log   
            Select Case myDatabasetype
                ' Each log call receives the same connection, command and transaction, cast to the
                ' provider's own types, with "E" as the action code.
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtIDCard.Text, "E", "",
                                  CType(myConn, OleDbConnection),
                                  CType(myCmd, OleDbCommand),
                                  CType(myTr, OleDbTransaction))
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtIDCard.Text, "E", "",
                                        CType(myConn, SqlConnection),
                                        CType(myCmd, SqlCommand),
                                        CType(myTr, SqlTransaction))
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtIDCard.Text, "E", "",
                                        CType(myConn, MySqlConnection),
                                        CType(myCmd, MySqlCommand),
                                        CType(myTr, MySqlTransaction))
            End Select

            ' The commit comes only after the field update, picture update and log have all run,
            ' so an exception in any of them leaves no partial edit.
            myTr.Commit()
            myConn.Close()
            ' The inputs are cleared after a successful save only when myClearText is "Y".
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            ' The provider's own error text is appended to mErrorMsg.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback can itself throw, for example when the failure happened before
            ' BeginTransaction. The empty Catch keeps that second error from replacing the one
            ' already shown.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            ' On every path, including early returns inside Try, the title is reset to Add mode
            ' and the connection is closed.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub

#End Region
End Class
