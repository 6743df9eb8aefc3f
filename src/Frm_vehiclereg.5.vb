' Edits or deletes one Vehiclereg row, found by the machine number typed on the form, on whichever
' database kind myDatabasetype selects: 0 for OleDb/Access, 1 for SQL Server, 2 for MySQL. Both
' EditData and DeleteData follow the same path: permission flag, a non-empty key, user
' confirmation, a fresh connection and command, an existence check, then the write and an audit
' log entry inside one ReadCommitted transaction that is committed together. They share the
' form-level myConn, myCmd, mySqldr and myTr. SqlParam always adds to whatever myCmd currently is,
' so the parameters must be cleared before each statement is built.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports vb = Microsoft.VisualBasic
Imports MySql.Data.MySqlClient
Partial Public Class Frm_vehiclereg
    Inherits System.Windows.Forms.Form

    Private Function SqlParam(ByVal value As Object) As String
        Dim prm As Object = myCmd.CreateParameter()
        prm.ParameterName = "@p" & myCmd.Parameters.Count
        prm.Value = value
        myCmd.Parameters.Add(prm)
        If myDatabasetype = 0 Then Return "?"
        Return prm.ParameterName
    End Function

    Private Sub EditData()

        ' A permission value of "N" ends the edit silently, with no message.
        If mCanedit = "N" Then
            Exit Sub
        End If
        ' Trim makes a key of only spaces count as empty.
        If Trim(TxtVehicle_machineno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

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
        Dim vsql As String = ""

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Clearing first makes the existence check's only parameter @p0.
            myCmd.Parameters.Clear()
            vsql = "Select * From  Vehiclereg Where Vehicle_machineno=" & SqlParam(TxtVehicle_machineno.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = vsql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' HasRows tells whether any row matched. The reader is closed on both branches,
            ' because the same connection and command are reused for the transaction that follows.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            ' The transaction starts only after the existence check, so the check itself runs
            ' outside it.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Clearing again restarts numbering at @p0 for the update. The update uses 52
            ' parameters, so on SQL Server or MySQL the Where value becomes @p51.
            myCmd.Parameters.Clear()
            ' Placeholder order follows the SET list, and the Where value comes last. The date
            ' and numeric values are written straight into the text. They take no
            ' placeholder, so they do not shift the positional "?" order used by Access.
            vsql = "Update Vehiclereg Set "
            vsql = vsql & "Vehicle_code=" & SqlParam(TxtVehicle_code.Text) & ","
            vsql = vsql & "Vehicle_part=" & SqlParam(TxtVehicle_part.Text) & ","
            vsql = vsql & "Vehicle_brandcode=" & SqlParam(TxtVehicle_brandcode.Text) & ","
            vsql = vsql & "Vehicle_brand=" & SqlParam(TxtVehicle_brand.Text) & ","
            vsql = vsql & "Vehicle_model=" & SqlParam(TxtVehicle_model.Text) & ","
            vsql = vsql & "Vehicle_color=" & SqlParam(TxtVehicle_color.Text) & ","
            ' The numeric control's Value goes into the SQL as text, without quotes, and takes no
            ' parameter.
            vsql = vsql & "Vehicle_modelyear=" & TxtVehicle_modelyear.Value & ","
            vsql = vsql & "Vehicle_tankno=" & SqlParam(TxtVehicle_tankno.Text) & ","
            vsql = vsql & "Vehicle_size=" & TxtVehicle_size.Value & ","
            vsql = vsql & "Vehicle_machinedetail=" & SqlParam(TxtVehicle_machinedetail.Text) & ","
            ' Mid(...,1,1) keeps only the first character of the combo text, so each item's stored
            ' code is its first character.
            vsql = vsql & "Vehicle_gear=" & SqlParam(Mid(ComboVehicle_gear.Text, 1, 1)) & ","
            vsql = vsql & "Vehicle_drive=" & SqlParam(TxtVehicle_drive.Text) & ","
            vsql = vsql & "Vehicle_oiltype=" & SqlParam(TxtVehicle_oiltype.Text) & ","
            vsql = vsql & "Vehicle_oiluse=" & SqlParam(TxtVehicle_oiluse.Text) & ","
            vsql = vsql & "Vehicle_fueltank=" & SqlParam(TxtVehicle_fueltank.Text) & ","
            vsql = vsql & "Vehicle_break=" & SqlParam(TxtVehicle_break.Text) & ","
            vsql = vsql & "Vehicle_gasstatus=" & SqlParam(Mid(ComboVehicle_gasstatus.Text, 1, 1)) & ","
            ' CheckDate's result is wrapped in single quotes and embedded in the SQL as a literal,
            ' not passed as a parameter.
            vsql = vsql & "Vehicle_regis='" & CheckDate(TxtVehicle_regis.DateTime) & "',"
            vsql = vsql & "Vehicle_regno=" & SqlParam(TxtVehicle_regno.Text) & ","
            vsql = vsql & "Vehicle_province=" & SqlParam(TxtVehicle_province.Text) & ","
            vsql = vsql & "Vehicle_bookno=" & SqlParam(TxtVehicle_bookno.Text) & ","
            ' Mid(...,1,2) keeps the first two characters, so an item reading "05 ..." stores
            ' "05".
            vsql = vsql & "Vehicle_expday=" & SqlParam(Mid(ComboVehicle_expday.Text, 1, 2)) & ","
            vsql = vsql & "Vehicle_expmonth=" & SqlParam(Mid(ComboVehicle_expmonth.Text, 1, 2)) & ","
            vsql = vsql & "Vehicle_insureday=" & SqlParam(Mid(ComboVehicle_insureday.Text, 1, 2)) & ","
            vsql = vsql & "Vehicle_insuremonth=" & SqlParam(Mid(ComboVehicle_insuremonth.Text, 1, 2)) & ","
            vsql = vsql & "Vehicle_regdate='" & CheckDate(TxtVehicle_regdate.DateTime) & "',"
            vsql = vsql & "Vehicle_ownercode=" & SqlParam(TxtVehicle_ownercode.Text) & ","
            vsql = vsql & "Vehicle_ownertitle=" & SqlParam(TxtVehicle_ownertitle.Text) & ","
            vsql = vsql & "Vehicle_ownername=" & SqlParam(TxtVehicle_ownername.Text) & ","
            vsql = vsql & "Vehicle_ownerreg=" & SqlParam(TxtVehicle_ownerreg.Text) & ","
            vsql = vsql & "Vehicle_birthday=" & SqlParam(TxtVehicle_birthday.Text) & ","
            vsql = vsql & "Vehicle_nationality=" & SqlParam(TxtVehicle_nationality.Text) & ","
            vsql = vsql & "Vehicle_addr1=" & SqlParam(TxtVehicle_addr1.Text) & ","
            vsql = vsql & "Vehicle_addr2=" & SqlParam(TxtVehicle_addr2.Text) & ","
            vsql = vsql & "Vehicle_tel=" & SqlParam(TxtVehicle_tel.Text) & ","
            vsql = vsql & "Vehicle_occupantcode=" & SqlParam(TxtVehicle_occupantcode.Text) & ","
            vsql = vsql & "Vehicle_occupanttitle=" & SqlParam(TxtVehicle_occupanttitle.Text) & ","
            vsql = vsql & "Vehicle_occupant=" & SqlParam(TxtVehicle_occupant.Text) & ","
            vsql = vsql & "Vehicle_occupantreg=" & SqlParam(TxtVehicle_occupantreg.Text) & ","
            vsql = vsql & "Vehicle_occupantbirthday=" & SqlParam(TxtVehicle_occupantbirthday.Text) & ","
            vsql = vsql & "Vehicle_occupantnationality=" & SqlParam(TxtVehicle_occupantnationality.Text) & ","
            vsql = vsql & "Vehicle_occupantaddr1=" & SqlParam(TxtVehicle_occupantaddr1.Text) & ","
            vsql = vsql & "Vehicle_occupantaddr2=" & SqlParam(TxtVehicle_occupantaddr2.Text) & ","
            vsql = vsql & "Vehicle_occupanttel=" & SqlParam(TxtVehicle_occupanttel.Text) & ","
            vsql = vsql & "Refproduct=" & SqlParam(TxtRefproduct.Text) & ","
            vsql = vsql & "Refdays='" & CheckDate(TxtRefdays.DateTime) & "',"
            vsql = vsql & "Arcardtype=" & SqlParam(Mid(ComboArcardtype.Text, 1, 1)) & ","
            vsql = vsql & "Locationcode=" & SqlParam(TxtLocationcode.Text) & ","
            vsql = vsql & "Locationdes=" & SqlParam(TxtLocationdes.Text) & ","
            vsql = vsql & "Dateline='" & CheckDate(TxtDateline.DateTime) & "',"
            vsql = vsql & "Vehicle_status=" & SqlParam(Mid(ComboVehicle_status.Text, 1, 1)) & ","
            vsql = vsql & "Status=" & SqlParam(Mid(ComboStatus.Text, 1, 1)) & ","
            vsql = vsql & "Refindoc=" & SqlParam(TxtRefindoc.Text) & ","
            vsql = vsql & "Refoutdoc=" & SqlParam(TxtRefoutdoc.Text) & ","
            vsql = vsql & "Comments=" & SqlParam(TxtComments.Text) & ","
            vsql = vsql & "UserCode=" & SqlParam(myUserCode) & ","
            vsql = vsql & "UserName=" & SqlParam(myUserName) & " "
            ' The key appears again as the last placeholder, which matches its position in the
            ' positional "?" order.
            vsql = vsql & " Where Vehicle_machineno=" & SqlParam(TxtVehicle_machineno.Text) & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = vsql
                .Connection = myConn
                ' The command must be enlisted in the open transaction, because these providers
                ' reject commands on a connection with a pending transaction unless the command
                ' carries it.
                .Transaction = myTr
                .ExecuteNonQuery()
                ' The shared command reaches the log routine below with no parameters left over
                ' from the update.
                .Parameters.Clear()
            End With

            ' The log entry uses action code "E" and runs inside the same transaction, so if the
            ' log call throws, the Catch rolls back the update as well.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtVehicle_machineno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtVehicle_machineno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtVehicle_machineno.Text, "E", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            myConn.Close()

            ' myClearText "Y" empties the form only after a successful commit.
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            ' The error text is appended to mErrorMsg. Rollback sits in its own Try and its errors
            ' are swallowed, because the failure may come before BeginTransaction or after the
            ' transaction has already ended.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            ' Finally also runs on the not-found Exit Sub inside the Try. The caption therefore
            ' returns to Add mode on every path that reaches the Try, success or failure.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The Delete toolbar button goes straight to DeleteData, which applies its own permission
    ''' check and confirmation.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Mirrors EditData step for step, but checks mCandelete, issues a Delete, and logs action code
    ''' "D".
    ''' </summary>
    Private Sub DeleteData()

        ' A delete permission of "N" exits without any message.
        If mCandelete = "N" Then
            Exit Sub
        End If
        If Trim(TxtVehicle_machineno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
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
        Dim vsql As String = ""

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' After the clear, the key parameter is @p0, or "?" on OleDb.
            myCmd.Parameters.Clear()
            vsql = "Select * From  Vehiclereg  Where Vehicle_machineno=" & SqlParam(TxtVehicle_machineno.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = vsql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Deleting a row that does not exist shows mNotFoundMsg and never opens a transaction.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            ' As in EditData, the existence check runs before the transaction and outside it.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Restarts numbering so the Delete's single key parameter is again @p0.
            myCmd.Parameters.Clear()
            vsql = "Delete From Vehiclereg "
            vsql = vsql & "Where Vehicle_machineno=" & SqlParam(TxtVehicle_machineno.Text) & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = vsql
                .Connection = myConn
                ' Enlists the Delete in the open transaction, for the same reason as the update.
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' The "D" log entry shares the Delete's transaction, so the row removal and its audit
            ' record commit or roll back together.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtVehicle_machineno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtVehicle_machineno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtVehicle_machineno.Text, "D", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            myConn.Close()

            ' The form is cleared only after a delete has been committed.
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            ' Rollback errors are ignored here for the same reason as in EditData.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            ' The caption returns to Add mode even after a failed delete.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' PrintData receives "P" from the Print button.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    ''' <summary>
    ''' The Design button calls the same PrintData routine, passing "D" instead of "P".
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
End Class
