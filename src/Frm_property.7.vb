' Prints or designs a property report and fills description boxes from codes typed or picked on
' the form. PrintData checks the print or design permission flag, then opens a connection of the
' provider chosen by myDatabasetype. It loads the Property and Propertypicture rows for
' TxtPropertyID into one DataSet, passes them to a Stimulsoft template, shows the viewer or
' designer, and then writes an access log inside a transaction. Each lookup pairs a seek button,
' whose dialog returns its choice through the shared myFormParameterStrA, with a Leave handler on
' the code box, and both call a Show method. PrintData, ShowPropertypart and ShowLandzone each
' replace the shared myConn, myCmd, myAdapter or mySqldr fields and open and close the connection
' within the one call.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_property
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A mode of "P" shows the report viewer and any other value opens the designer; when the
    ''' matching flag mCanprint or mCandesign is "N", the method returns before touching the
    ''' database.
    ''' </summary>
    Private Sub PrintData(mChkprintdata As String)

        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        ' The value 0 selects OLE DB, 1 SQL Server and 2 MySQL; the same mapping picks the
        ' adapter, command and transaction types further down.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim aReport As New Stimulsoft.Report.StiReport
        Dim mReportFile As String = myReportPath & "\Rep_property.mrt"
        Dim mySqlStr As String = ""
        Dim myDs As DataSet

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                ' The connection is closed before its ConnectionString is assigned, because
                ' ADO.NET refuses to change the string while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySqlStr = "Select * From Property Where PropertyID=@PropertyID "
            ' OLE DB binds parameters by position through "?" placeholders, so the name given to
            ' AddWithValue below only matters for SqlClient and MySQL.
            If myDatabasetype = 0 Then mySqlStr = Replace(mySqlStr, "@PropertyID", "?")
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySqlStr, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySqlStr, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySqlStr, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@PropertyID", Me.TxtPropertyID.Text)

            myDs = New DataSet
            ' The table names given here are the names under which RegData later exposes this data
            ' to the report template.
            myAdapter.Fill(myDs, "Property")

            ' The second query reuses the still-open connection and the same DataSet, and a fresh
            ' adapter replaces myAdapter.
            mySqlStr = "Select * From Propertypicture Where PropertyID=@PropertyID "
            If myDatabasetype = 0 Then mySqlStr = Replace(mySqlStr, "@PropertyID", "?")
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySqlStr, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySqlStr, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySqlStr, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@PropertyID", Me.TxtPropertyID.Text)

            myAdapter.Fill(myDs, "Propertypicture")

            ' Only print mode stops on a missing property, so the designer can still open the
            ' template when no record matches the ID.
            If mChkprintdata = "P" Then
                If myDs.Tables("Property").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' Closing here before the early exit is harmless even though Finally closes
                    ' again, because closing a closed connection does nothing.
                    myConn.Close()
                    Exit Sub
                End If
            End If

            aReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            aReport.Load(mReportFile)
            ' The report-level values below are set after Compile, so they go into the compiled
            ' report that Show or Design then uses.
            aReport.Compile()
            aReport("Companyname") = myCompanyName
            ' The two address lines are joined with one space, so an empty second line leaves a
            ' trailing space.
            aReport("Companyaddr") = myCompanyAddr1 & " " & myCompanyAddr2
            aReport("Companytel") = myCompanyTel
            aReport("Printname") = myUserName

            aReport.RegData(myDs)

            If mChkprintdata = "P" Then
                aReport.Show()
            Else
                aReport.Design()
            End If

            ' The log is written only after the viewer or designer call returns, on the connection
            ' opened above. Its action code is "P" for print and "S" for design, and its
            ' transaction is committed straight away.
            Select Case myDatabasetype
                Case 0
                    Dim myTrans As OleDbTransaction
                    myCmd = New OleDbCommand
                    myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, Me.TxtPropertyID.Text, "P", "", myConn, myCmd, myTrans)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, Me.TxtPropertyID.Text, "S", "", myConn, myCmd, myTrans)
                    End If
                    myTrans.Commit()
                Case 1
                    Dim myTrans As SqlTransaction
                    myCmd = New SqlCommand
                    myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, Me.TxtPropertyID.Text, "P", "", myConn, myCmd, myTrans)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, Me.TxtPropertyID.Text, "S", "", myConn, myCmd, myTrans)
                    End If
                    myTrans.Commit()
                Case 2
                    Dim myTrans As MySqlTransaction
                    myCmd = New MySqlCommand
                    myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, Me.TxtPropertyID.Text, "P", "", myConn, myCmd, myTrans)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, Me.TxtPropertyID.Text, "S", "", myConn, myCmd, myTrans)
                    End If
                    myTrans.Commit()
            End Select

            myConn.Close()
        Catch ex As Exception
            ' Any failure in connecting, querying, loading or compiling the template, or logging
            ' ends here as one message, and Finally then restores the cursor and closes the
            ' connection.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The seek dialog hands back its choice in myFormParameterStrA, and a blank or whitespace-only
    ''' value is treated as no selection.
    ''' </summary>
    Private Sub BtnSeekProperty_code_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekProperty_code.Click
        Dim MyForm As New Frm_seekpropertypart
        MyForm.Location = New System.Drawing.Point(129, 101)
        MyForm.ShowDialog(Me)

        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowPropertypart(myFormParameterStrA)
            ' Focus moves on to the part box only when a code came back from the dialog.
            TxtProperty_part.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Leaving the code box empty skips the lookup, so the part box keeps its current text.
    ''' </summary>
    Private Sub TxtProperty_code_Leave(sender As Object, e As System.EventArgs) Handles TxtProperty_code.Leave
        If Me.TxtProperty_code.Text.Length > 0 Then Call ShowPropertypart(Me.TxtProperty_code.Text)
    End Sub

    ''' <summary>
    ''' Looks up one Property_part row by code and copies its code and part name into the form; when
    ''' no row matches, both boxes are left unchanged.
    ''' </summary>
    Private Sub ShowPropertypart(ByVal SeekCode As String)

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

        Dim mySqlStr As String = ""

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySqlStr = "Select * From Property_part Where Property_code=@SeekCode"
            If myDatabasetype = 0 Then mySqlStr = Replace(mySqlStr, "@SeekCode", "?")

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ' Read moves to the first row, and HasRows tells whether the query matched anything,
            ' so only the first matching row is ever used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The code box is rewritten with the value as stored in the table, not as it was
                ' typed.
                Me.TxtProperty_code.Text = mySqldr.Item("Property_code")
                Me.TxtProperty_part.Text = mySqldr.Item("Property_part")
            End If

            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same dialog pattern as the property-code button, but returns focus to TxtLandzone
    ''' whether or not a zone was chosen.
    ''' </summary>
    Private Sub BtnSeekLandzone_brandcode_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekLandzone.Click
        Dim MyForm As New Frm_seeklandzone
        MyForm.Location = New System.Drawing.Point(129, 101)
        MyForm.ShowDialog(Me)

        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowLandzone(myFormParameterStrA)
        End If
        TxtLandzone.Focus()
    End Sub

    Private Sub TxtLandzone_Leave(sender As Object, e As System.EventArgs) Handles TxtLandzone.Leave
        If Me.TxtLandzone.Text.Length > 0 Then Call ShowLandzone(Me.TxtLandzone.Text)
    End Sub

    ''' <summary>
    ''' Works like ShowPropertypart against the Landzone table, filling the zone code and its
    ''' Landdes description; when no row matches, both boxes stay as they were.
    ''' </summary>
    Private Sub ShowLandzone(ByVal SeekCode As String)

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

        Dim mySqlStr As String = ""

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySqlStr = "Select * From Landzone Where Landzone=@SeekCode"
            If myDatabasetype = 0 Then mySqlStr = Replace(mySqlStr, "@SeekCode", "?")

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.TxtLandzone.Text = mySqldr.Item("Landzone")
                Me.TxtLanddes.Text = mySqldr.Item("Landdes")
            End If

            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the Frm_seekarhistory dialog and passes its non-blank result to ShowOwncode, then
    ''' always returns focus to the owner code box.
    ''' </summary>
    Private Sub BtnSeekOwncode_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekOwncode.Click
        Dim MyForm As New Frm_seekarhistory
        MyForm.Location = New System.Drawing.Point(129, 101)
        MyForm.ShowDialog(Me)

        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowOwncode(myFormParameterStrA)
        End If
        TxtOwncode.Focus()
    End Sub

    Private Sub TxtOwncode_Leave(sender As Object, e As System.EventArgs) Handles TxtOwncode.Leave
        ' Like the other Leave handlers, this runs the lookup only when the box holds some text.
        If Me.TxtOwncode.Text.Length > 0 Then Call ShowOwncode(Me.TxtOwncode.Text)
    End Sub

End Class
