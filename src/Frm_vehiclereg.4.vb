' Adds one vehicle registration row from the form's controls to the database provider chosen by
' myDatabasetype, and writes a matching log entry in the same transaction. AddData checks the add
' permission flag, a non-blank machine number and a user confirmation. It then opens a fresh
' connection, rejects a machine number that already exists, inserts the row and calls the
' provider-specific SaveLog routine before committing. Every text value is embedded in the SQL
' through SqlText. The form-level fields myConn, myCmd, myTr and mySqldr are reassigned on each
' call and shared by the check, the insert and the log.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_vehiclereg
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Prepares a string for use inside a single-quoted SQL literal by doubling each apostrophe, so
    ''' O'Neil becomes O''Neil. Nothing yields an empty string. For MySQL (type 2) backslashes are
    ''' also doubled, because MySQL treats a backslash as an escape character inside string literals
    ''' by default, so a\b becomes a\\b.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        If myDatabasetype = 2 Then value = value.Replace("\", "\\")
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Inserts the vehicle on the form as a new row plus a log entry, committed together or not at
    ''' all.
    ''' </summary>
    Private Sub AddData()
        Dim mySQL As String
        Dim myReader As OleDbDataReader
        Dim myReader1 As SqlDataReader
        Dim myReader2 As MySqlDataReader
        Dim i As Integer
        Dim myTr1 As OleDbTransaction
        Dim myTr2 As SqlTransaction
        Dim myTr3 As MySqlTransaction

        ' When the add permission flag is "N", the method does nothing and shows no message.
        If mCanadd = "N" Then
            Exit Sub
        End If

        ' Trim makes a machine number of only blanks count as empty, so no confirmation is asked
        ' and nothing is written.
        If Trim(TxtVehicle_machineno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        ' 0 selects OleDb, 1 the SQL Server client and 2 the MySQL client. The one shared command
        ' object then serves the duplicate check, the insert and the log call.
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

        mySQL = ""
        Try
            With myConn
                ' A connection left open by earlier use is closed first so that its
                ' ConnectionString can be set.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The ReadCommitted transaction spans the duplicate check, the insert and the log
            ' write.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Looks up the machine number. HasRows is true if any row matched, and in that case
            ' nothing has been written. The early Exit Sub still passes through the Finally block.
            mySQL = "Select * From  Vehiclereg Where Vehicle_machineno='" & SqlText(TxtVehicle_machineno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()


            'Insert Master
            mySQL = "Insert Into Vehiclereg (Vehicle_machineno,Vehicle_code,Vehicle_part,Vehicle_brandcode,Vehicle_brand,Vehicle_model,Vehicle_color,Vehicle_modelyear,"
            ' Column list and VALUES list are matched by position, so each value appended below
            ' must stay in the same order as these columns. A new column needs a value at the
            ' matching place.
            mySQL = mySQL & "Vehicle_tankno,Vehicle_size,Vehicle_machinedetail,Vehicle_gear,Vehicle_drive,Vehicle_oiltype,Vehicle_oiluse,Vehicle_fueltank,Vehicle_break,"
            mySQL = mySQL & "Vehicle_gasstatus,Vehicle_regis,Vehicle_regno,Vehicle_province,Vehicle_bookno,Vehicle_expday,Vehicle_expmonth,Vehicle_insureday,"
            mySQL = mySQL & "Vehicle_insuremonth,Vehicle_regdate,Vehicle_ownercode,Vehicle_ownertitle,Vehicle_ownername,Vehicle_ownerreg,Vehicle_birthday,"
            mySQL = mySQL & "Vehicle_nationality,Vehicle_addr1,Vehicle_addr2,Vehicle_tel,Vehicle_occupantcode,Vehicle_occupanttitle,Vehicle_occupant,"
            mySQL = mySQL & "Vehicle_occupantreg,Vehicle_occupantbirthday,Vehicle_occupantnationality,Vehicle_occupantaddr1,Vehicle_occupantaddr2,"
            mySQL = mySQL & "Vehicle_occupanttel,Refproduct,Refdays,ARCardtype,Locationcode,Locationdes,Dateline, Vehicle_status,Status,Refindoc,"
            mySQL = mySQL & "Refoutdoc,Comments,Usercode,Username)"
            mySQL = mySQL & " Values ('" & SqlText(TxtVehicle_machineno.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_code.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_part.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_brandcode.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_brand.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_model.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_color.Text) & "',"
            ' Model year and size come from the controls' Value and are written unquoted as
            ' numbers.
            mySQL = mySQL & "" & TxtVehicle_modelyear.Value & ","
            mySQL = mySQL & "'" & SqlText(TxtVehicle_tankno.Text) & "',"
            mySQL = mySQL & "" & TxtVehicle_size.Value & ","
            mySQL = mySQL & "'" & SqlText(TxtVehicle_machinedetail.Text) & "',"
            ' Only the first character of the combo text is stored, e.g. a selection "M xxx"
            ' stores "M". Gas status, card type and both status combos use the same one-character
            ' cut.
            mySQL = mySQL & "'" & SqlText(Mid(ComboVehicle_gear.Text, 1, 1)) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_drive.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_oiltype.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_oiluse.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_fueltank.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_break.Text) & "',"
            mySQL = mySQL & "'" & SqlText(Mid(ComboVehicle_gasstatus.Text, 1, 1)) & "',"
            ' Date controls pass through CheckDate and are written as quoted literals.
            ' Registration date, reference days and dateline do the same.
            mySQL = mySQL & "'" & CheckDate(TxtVehicle_regis.DateTime) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_regno.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_province.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_bookno.Text) & "',"
            ' The first two characters are kept, so combo text "07 xxx" stores "07". The same
            ' applies to the expiry and insurance day and month combos.
            mySQL = mySQL & "'" & SqlText(Mid(ComboVehicle_expday.Text, 1, 2)) & "',"
            mySQL = mySQL & "'" & SqlText(Mid(ComboVehicle_expmonth.Text, 1, 2)) & "',"
            mySQL = mySQL & "'" & SqlText(Mid(ComboVehicle_insureday.Text, 1, 2)) & "',"
            mySQL = mySQL & "'" & SqlText(Mid(ComboVehicle_insuremonth.Text, 1, 2)) & "',"
            mySQL = mySQL & "'" & CheckDate(TxtVehicle_regdate.DateTime) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_ownercode.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_ownertitle.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_ownername.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_ownerreg.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_birthday.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_nationality.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_addr1.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_addr2.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_tel.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_occupantcode.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_occupanttitle.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_occupant.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_occupantreg.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_occupantbirthday.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_occupantnationality.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_occupantaddr1.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_occupantaddr2.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtVehicle_occupanttel.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtRefproduct.Text) & "',"
            mySQL = mySQL & "'" & CheckDate(TxtRefdays.DateTime) & "',"
            mySQL = mySQL & "'" & SqlText(Mid(ComboArcardtype.Text, 1, 1)) & "',"
            mySQL = mySQL & "'" & SqlText(TxtLocationcode.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtLocationdes.Text) & "',"
            mySQL = mySQL & "'" & CheckDate(TxtDateline.DateTime) & "',"
            mySQL = mySQL & "'" & SqlText(Mid(ComboVehicle_status.Text, 1, 1)) & "',"
            mySQL = mySQL & "'" & SqlText(Mid(ComboStatus.Text, 1, 1)) & "',"
            mySQL = mySQL & "'" & SqlText(TxtRefindoc.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtRefoutdoc.Text) & "',"
            mySQL = mySQL & "'" & SqlText(TxtComments.Text) & "',"
            ' The current user's code and name are stored with the row.
            mySQL = mySQL & "'" & SqlText(myUserCode) & "',"
            mySQL = mySQL & "'" & SqlText(myUserName) & "')"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' The log entry uses action code "A" and the machine number as its key. It goes
            ' through the same connection, command and transaction, so if logging fails the insert
            ' is rolled back as well.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtVehicle_machineno.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtVehicle_machineno.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtVehicle_machineno.Text, "A", "", myConn, myCmd, myTr)
            End Select

            ' Commits only after both the insert and the log entry have succeeded.
            myTr.Commit()
            myConn.Close()

            ' The form is cleared only after the commit. A failed save leaves the user's input on
            ' screen.
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            ' The exception text is appended to the standard error message.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' The rollback is wrapped in its own Try so that a failure there, such as when no
                ' transaction was begun, does not replace the error already reported.
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every exit from the Try block, including the duplicate early exit and the
            ' path that already closed the connection after the commit.
            myConn.Close()
        End Try
    End Sub

End Class
