' Builds a vehicle registration report for the machine number typed in TxtVehicle_machineno, then
' either previews it or opens it in the Stimulsoft designer, and writes a log entry afterwards.
' PrintData opens the shared connection for the provider picked by myDatabasetype. It fills one
' DataSet with a master table and a detail table, appends receive rows to the detail table through
' the shared myCmd reader, hands the set to a compiled .mrt template and logs the action inside a
' transaction. The vehicle-part handlers reach ShowVehiclepart either from a modal seek dialog,
' through myFormParameterStrA, or directly from the code box when it loses focus.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports stdole
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient.SqlDataReader
Imports Microsoft.VisualBasic
Imports System.Math
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Partial Public Class Frm_vehiclereg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A mChkprintdata of "P" means preview and any other value means design; a permission flag of
    ''' "N" for that mode returns before any connection or report object is created.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim ds As DataSet
        Dim mReportname As String
        Dim myReport As Stimulsoft.Report.StiReport
        Dim mSql As String
        Dim mMachineParam As String

        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        ' The provider follows myDatabasetype: 0 is OleDb, 1 is SqlClient and 2 is MySql; the same
        ' mapping picks the adapter, command and transaction types further down.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        myReport = New Stimulsoft.Report.StiReport
        mReportname = myReportPath & "\" & "Rep_vehiclereg.mrt"
        mSql = ""

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                ' An open connection is closed first because ADO.NET refuses a new
                ' ConnectionString while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds parameters by position with "?", so the name given to AddWithValue
            ' matters only to the SqlClient and MySql branches, which bind by
            ' "@Vehicle_machineno".
            If myDatabasetype = 0 Then
                mMachineParam = "?"
            Else
                mMachineParam = "@Vehicle_machineno"
            End If

            ''Print Master
            mSql = "Select * From Vehiclereg Where Vehicle_machineno=" & mMachineParam & " "

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Vehicle_machineno", TxtVehicle_machineno.Text)

            ds = New DataSet
            ' The master rows go into a table named "Vehiclereg"; in preview mode an empty table
            ' here ends the method at the check further down.
            myAdapter.Fill(ds, "Vehiclereg")

            ''Print Detail
            mSql = "Select * From View_open Where Vehicle_machineno=" & mMachineParam & " "

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Vehicle_machineno", TxtVehicle_machineno.Text)

            ' Filling the same DataSet under a second name gives "Vehicleregdetail" the column
            ' layout of View_open, and the receive rows added below must fit that layout.
            myAdapter.Fill(ds, "Vehicleregdetail")


            mSql = "Select * From  View_recv Where Vehicle_machineno=" & mMachineParam & " "

            ' The shared myCmd is reused, and its parameters are cleared so a value left from an
            ' earlier call is not sent a second time.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Vehicle_machineno", TxtVehicle_machineno.Text)
                mySqldr = .ExecuteReader
            End With

            ' Each View_recv row becomes a new detail row after the View_open rows, and Opentype
            ' and Closeacc get the literal "Frm_recv" to mark where it came from. A column missing
            ' from the View_open layout throws, and the Catch below handles it.
            Do While mySqldr.Read

                Dim myRow5 As DataRow
                myRow5 = ds.Tables("Vehicleregdetail").NewRow()
                myRow5("Docno") = mySqldr.Item("Docno")
                myRow5("Days") = mySqldr.Item("Days")
                myRow5("Times") = mySqldr.Item("Times")
                myRow5("Reasoncode") = mySqldr.Item("Reasoncode")
                myRow5("Reasondes") = mySqldr.Item("Reasondes")
                myRow5("Opentype") = "Frm_recv"
                myRow5("Opencode") = mySqldr.Item("Recvcode")
                myRow5("Openname") = mySqldr.Item("Recvname")
                myRow5("Totalall") = mySqldr.Item("Totalall")
                myRow5("Comments") = mySqldr.Item("Comments")
                myRow5("Usercode") = mySqldr.Item("Usercode")
                myRow5("Username") = mySqldr.Item("Username")

                myRow5("Vehicle_regno") = mySqldr.Item("Vehicle_regno")
                myRow5("Vehicle_machineno") = mySqldr.Item("Vehicle_machineno")
                myRow5("Vehicle_code") = mySqldr.Item("Vehicle_code")
                myRow5("Vehicle_part") = mySqldr.Item("Vehicle_part")
                myRow5("Vehicle_brandcode") = mySqldr.Item("Vehicle_brandcode")
                myRow5("Vehicle_brand") = mySqldr.Item("Vehicle_brand")
                myRow5("Vehicle_model") = mySqldr.Item("Vehicle_model")
                myRow5("Refproduct") = mySqldr.Item("Refproduct")
                myRow5("ARCardtype") = mySqldr.Item("ARCardtype")
                myRow5("Vehicle_ownername") = mySqldr.Item("Vehicle_ownername")
                myRow5("Vehicle_ownerreg") = mySqldr.Item("Vehicle_ownerreg")
                myRow5("Vehicle_occupant") = mySqldr.Item("Vehicle_occupant")
                myRow5("Vehicle_occupantreg") = mySqldr.Item("Vehicle_occupantreg")
                myRow5("Locationcode") = mySqldr.Item("Locationcode")
                myRow5("Locationdes") = mySqldr.Item("Locationdes")
                myRow5("Closeacc") = "Frm_recv"
                myRow5("Amount") = mySqldr.Item("Amount")

                ds.Tables("Vehicleregdetail").Rows.Add(myRow5)
            Loop

            ' The reader is closed before the same connection begins the log transaction, because
            ' an open reader blocks other commands on that connection.
            mySqldr.Close()

            ' Only preview stops on an empty master table, so the designer still opens when the
            ' machine number matches nothing.
            If mChkprintdata = "P" Then
                If ds.Tables("Vehiclereg").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            myReport.ScriptLanguage() = Stimulsoft.Report.StiReportLanguageType.VB
            ' The script language is set before Load, and Compile runs before the Item variables
            ' are assigned and the data is registered.
            myReport.Load(mReportname)

            myReport.Compile()
            myReport.Item("Companyname") = myCompanyName
            myReport.Item("Companyaddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myReport.Item("Companytel") = myCompanyTel
            myReport.Item("Printname") = myUserName
            myReport.RegData(ds)

            ' Show displays the report as a preview, while Design opens the template in the
            ' designer with this data attached.
            If mChkprintdata = "P" Then
                myReport.Show()
            Else
                myReport.Design()
            End If

            'SaveLog
            Select Case myDatabasetype
                ' The log is written only after the report step returns. Each provider begins a
                ' ReadCommitted transaction, passes the connection, a fresh command and the
                ' transaction to its SaveLog helper, and commits it. The action code is "P" for
                ' preview and "S" for design.
                Case 0
                    myCmd = New OleDbCommand
                    Dim mytransaction As System.Data.OleDb.OleDbTransaction
                    mytransaction = myConn.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, TxtVehicle_machineno.Text, "P", "", myConn, myCmd, mytransaction)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, TxtVehicle_machineno.Text, "S", "", myConn, myCmd, mytransaction)
                    End If
                    mytransaction.Commit()
                Case 1
                    myCmd = New SqlCommand
                    Dim mytransaction As System.Data.SqlClient.SqlTransaction
                    mytransaction = myConn.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, TxtVehicle_machineno.Text, "P", "", myConn, myCmd, mytransaction)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, TxtVehicle_machineno.Text, "S", "", myConn, myCmd, mytransaction)
                    End If
                    mytransaction.Commit()
                Case 2
                    myCmd = New MySqlCommand
                    Dim mytransaction As MySql.Data.MySqlClient.MySqlTransaction
                    mytransaction = myConn.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, TxtVehicle_machineno.Text, "P", "", myConn, myCmd, mytransaction)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, TxtVehicle_machineno.Text, "S", "", myConn, myCmd, mytransaction)
                    End If
                    mytransaction.Commit()
            End Select
            myConn.Close()

        Catch ex As Exception
            ' Any failure in loading data, compiling, showing or logging ends up here. The log
            ' transaction is then not committed, and the message is mErrorMsg followed by the
            ' exception text.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            ' The Finally block closes the connection on every path, including the early exit for
            ' an empty master table, and closing an already closed connection does nothing.
            myConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' The seek form is shown modally at a fixed position and disposed before the shared result in
    ''' myFormParameterStrA is read.
    ''' </summary>
    Private Sub BtnSeekVehicle_code_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekVehicle_code.Click
        Dim myFrm As New Frm_seekcarpart
        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog(Me)
        myFrm.Dispose()

        ' Only a value that is still non-blank after trimming is looked up, so a blank result
        ' leaves the current part unchanged.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowVehiclepart(myFormParameterStrA)
        End If
        Me.TxtVehicle_code.Focus()
    End Sub

    Private Sub TxtVehicle_code_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtVehicle_code.Leave
        ' Unlike the seek path, any text at all, even spaces alone, triggers the lookup, because
        ' the length is checked without trimming.
        If Me.TxtVehicle_code.Text.Length > 0 Then
            ShowVehiclepart(Me.TxtVehicle_code.Text)
        End If
    End Sub
End Class
