' Adds one new Arhistory record from the form's controls to the configured database (OLE DB, SQL
' Server or MySQL), all inside one ReadCommitted transaction. AddData checks the add permission
' and the ID card field, asks for confirmation, and opens a fresh connection for the selected
' provider. It then rejects an IDCard that already exists, inserts the field values, stores the
' picture with a separate update, writes an "A" log entry and commits. AddParam attaches each
' value to the shared myCmd and returns the placeholder text spliced into the SQL, so it must run
' after myCmd exists and after the Parameters.Clear that starts each statement.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_arhistory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The duplicate check, insert, picture update and log all run on myTr, so an exception at any
    ''' step rolls back every write made before it.
    ''' </summary>
    Private Sub AddData()
        Dim mybuffer() As Byte = Nothing
        Dim mSQL As String
        ' When the form's add flag is "N", the method returns silently, with no message.
        If mCanadd = "N" Then
            Exit Sub
        End If
        ' IDCard is the lookup key for both the duplicate check and the picture update; Trim makes
        ' a field of only spaces count as empty.
        If Trim(TxtIDCard.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Answering No returns before any connection is opened, so nothing changes.
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' myDatabasetype selects the provider: 0 is OLE DB, 1 is SQL Server, 2 is MySQL. myDbType
        ' holds an enum value that is used later only to reach members such as Binary, Image or
        ' LongBlob.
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
        mSQL = ""
        Try
            With myConn
                ' ConnectionString can only be assigned while the connection is closed.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' After the clear, the pIDCard parameter that AddParam adds is the only one the select
            ' sees.
            myCmd.Parameters.Clear()
            ' For example, on SQL Server AddParam returns "@pIDCard", so the text becomes "Select
            ' * From  Arhistory Where IDCard=@pIDCard ".
            mSQL = "Select * From  Arhistory Where IDCard=" & AddParam("pIDCard", TxtIDCard.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' If Read finds a row, the IDCard is already taken; the method leaves without
            ' committing, and the Finally block closes the connection again.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before another command can run on the same connection.
            mySqldr.Close()
            'Insert image
            If Trim(mPathfile).Length > 0 Then
                ' The file is read before the insert, so an unreadable path throws while nothing
                ' has been written yet.
                mybuffer = System.IO.File.ReadAllBytes(mPathfile)
            End If
            'Insert data
            myCmd.Parameters.Clear()
            ' The column list must match the order of the values below; Arpicture is left out here
            ' and filled by the update that follows.
            mSQL = "Insert Into Arhistory(IDCard,Cardtype,Carddes,Cardexp,Artitle,Arname,Arnickname,Arbirthday,Arage,Arsex,Arsalary,"
            mSQL = mSQL & " Arincome,Totalincome,Aroccupation,Artaxid,Arbranchcode,Armarriestatus,Armarrietitle,Armarriename,Archild,Araddr1,Araddr2,"
            mSQL = mSQL & " Artel,Arfax,Armail,Araddr1_raw,Araddr2_raw,Araddr1_office,Araddr2_office,Artel_office,Arfax_office,SMS,Arhome,"
            mSQL = mSQL & " Arlevel,Senddoc,Comments,Latitude,Longitude,Arpassword)"
            mSQL = mSQL & " Values (" & AddParam("pIDCard", TxtIDCard.Text) & ","
            mSQL = mSQL & AddParam("pCardtype", TxtCardtype.Text) & ","
            mSQL = mSQL & AddParam("pCarddes", TxtCarddes.Text) & ","
            ' Dates pass through CheckDate before they are bound.
            mSQL = mSQL & AddParam("pCardexp", CheckDate(TxtCardexp.DateTime)) & ","
            mSQL = mSQL & AddParam("pArtitle", TxtArtitle.Text) & ","
            mSQL = mSQL & AddParam("pArname", TxtArname.Text) & ","
            mSQL = mSQL & AddParam("pArnickname", TxtArnickname.Text) & ","
            mSQL = mSQL & AddParam("pArbirthday", CheckDate(TxtArbirthday.DateTime)) & ","
            mSQL = mSQL & AddParam("pArage", TxtArage.Value) & ","
            ' Only the first character of the combo text is stored, so the leading character of
            ' each item acts as its code; the same rule applies to the other Mid calls.
            mSQL = mSQL & AddParam("pArsex", Mid(ComboArsex.Text, 1, 1)) & ","
            mSQL = mSQL & AddParam("pArsalary", TxtArsalary.Value) & ","
            mSQL = mSQL & AddParam("pArincome", TxtArincome.Value) & ","
            mSQL = mSQL & AddParam("pTotalincome", TxtTotalincome.Value) & ","
            mSQL = mSQL & AddParam("pAroccupation", TxtAroccupation.Text) & ","
            mSQL = mSQL & AddParam("pArtaxid", TxtArtaxid.Text) & ","
            mSQL = mSQL & AddParam("pArbranchcode", TxtArbranchcode.Text) & ","
            mSQL = mSQL & AddParam("pArmarriestatus", Mid(ComboArmarriestatus.Text, 1, 1)) & ","
            mSQL = mSQL & AddParam("pArmarrietitle", TxtArmarrietitle.Text) & ","
            mSQL = mSQL & AddParam("pArmarriename", TxtArmarriename.Text) & ","
            mSQL = mSQL & AddParam("pArchild", TxtArchild.Value) & ","
            mSQL = mSQL & AddParam("pAraddr1", TxtAraddr.Text) & ","
            mSQL = mSQL & AddParam("pAraddr2", TxtAraddr2.Text) & ","
            mSQL = mSQL & AddParam("pArtel", TxtArtel.Text) & ","
            mSQL = mSQL & AddParam("pArfax", TxtArfax.Text) & ","
            mSQL = mSQL & AddParam("pArmail", TxtArmail.Text) & ","
            mSQL = mSQL & AddParam("pAraddr1_raw", TxtAraddr1_raw.Text) & ","
            mSQL = mSQL & AddParam("pAraddr2_raw", TxtAraddr2_raw.Text) & ","
            mSQL = mSQL & AddParam("pAraddr1_office", TxtAraddr1_office.Text) & ","
            mSQL = mSQL & AddParam("pAraddr2_office", TxtAraddr2_office.Text) & ","
            mSQL = mSQL & AddParam("pArtel_office", TxtArtel_office.Text) & ","
            mSQL = mSQL & AddParam("pArfax_office", TxtArfax_office.Text) & ","
            mSQL = mSQL & AddParam("pSMS", TxtSMS.Text) & ","
            mSQL = mSQL & AddParam("pArhome", Mid(ComboArhome.Text, 1, 1)) & ","
            mSQL = mSQL & AddParam("pArlevel", Mid(ComboArlevel.Text, 1, 1)) & ","
            mSQL = mSQL & AddParam("pSenddoc", Mid(ComboSenddoc.Text, 1, 1)) & ","
            mSQL = mSQL & AddParam("pComments", TxtComments.Text) & ","
            mSQL = mSQL & AddParam("pLatitude", TxtLatitude.Text) & ","
            mSQL = mSQL & AddParam("pLongitude", TxtLongitude.Text) & ","
            ' The last column takes a fixed literal instead of a parameter.
            mSQL = mSQL & "'1111') "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                ' Clearing here leaves the picture update with only its own two parameters.
                .Parameters.Clear()
            End With

            ' The three branches differ only in the placeholder prefix and the binary type: Binary
            ' for OLE DB, Image for SQL Server, LongBlob for MySQL.
            Select Case myDatabasetype
                Case 0     'Access
                    mSQL = "Update Arhistory Set "
                    mSQL = mSQL & "Arpicture=Arpictures "
                    mSQL = mSQL & "Where IDCard=IDCards "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        ' A newly chosen file supplies the bytes. If no file was chosen and the
                        ' picture box is empty, the column is set to DBNull. Otherwise the bytes
                        ' already held in mBitConvert are used.
                        If mPathfile.Length > 0 Then
                            .Parameters.Add("Arpictures", myDbType.Binary, mybuffer.Length).Value = mybuffer
                        Else
                            If Picture.Image Is Nothing Then
                                .Parameters.Add("Arpictures", myDbType.Binary).Value = DBNull.Value
                            Else
                                .Parameters.Add("Arpictures", myDbType.Binary, mBitConvert.Length).Value = mBitConvert
                            End If
                        End If
                        ' OLE DB binds parameters by position, so Arpictures must be added before
                        ' IDCards to match their order in the text.
                        .Parameters.Add("IDCards", myDbType.VarChar, 30).Value = TxtIDCard.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Dispose()
                    End With
                Case 1     'SQL
                    mSQL = "Update Arhistory Set "
                    mSQL = mSQL & "Arpicture=@Arpictures "
                    mSQL = mSQL & "Where IDCard=@IDCards "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        If mPathfile.Length > 0 Then
                            .Parameters.Add("@Arpictures", myDbType.Image, mybuffer.Length).Value = mybuffer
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
                Case 2     'My SQL
                    mSQL = "Update Arhistory Set "
                    mSQL = mSQL & "Arpicture=@Arpictures "
                    mSQL = mSQL & "Where IDCard=@IDCards "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        If mPathfile.Length > 0 Then
                            .Parameters.Add("@Arpictures", myDbType.LongBlob, mybuffer.Length).Value = mybuffer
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

            ' The log entry goes through the typed connection, command and transaction, so it
            ' commits or rolls back together with the record.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtIDCard.Text, "A", "", CType(myConn, OleDbConnection), CType(myCmd, OleDbCommand), CType(myTr, OleDbTransaction))
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtIDCard.Text, "A", "", CType(myConn, SqlConnection), CType(myCmd, SqlCommand), CType(myTr, SqlTransaction))
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtIDCard.Text, "A", "", CType(myConn, MySqlConnection), CType(myCmd, MySqlCommand), CType(myTr, MySqlTransaction))
            End Select

            ' Commit only after every step has succeeded. When myClearText is "Y", ClearText then
            ' resets the form for the next entry.
            myTr.Commit()
            myConn.Close()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            ' The inner Try swallows a failed rollback, such as when the connection never opened,
            ' so the user still sees the original error message.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every path, including the duplicate exit and after a successful commit.
            myConn.Close()
        End Try
    End Sub

    Private Function AddParam(ByVal name As String, ByVal value As Object) As String
        Dim prm As Object = myCmd.CreateParameter()
        prm.ParameterName = If(myDatabasetype = 0, name, "@" & name)
        prm.Value = value
        myCmd.Parameters.Add(prm)
        Return CStr(prm.ParameterName)
    End Function

End Class
