' Fills the focused row of a grid from the Vehiclereg table, looking the row up by machine number
' through whichever of three database providers myDatabasetype selects, and asks the user before
' keeping a machine number that CheckDup reports. A second handler opens a location lookup dialog
' and passes its result on to ShowLocationcode. Both methods share module-level state: the
' connection, command and reader fields, the mChkLoop flag, and myFormParameterStrA.
Imports VB = Microsoft.VisualBasic
Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

#Region "ShowVehiclereg"
    ''' <summary>
    ''' Looks up SeekCode in Vehicle_machineno and copies the first matching record into the focused
    ''' grid row. mChkLoop is False while the lookup runs, and the Finally block sets it back to
    ''' True on every exit path.
    ''' </summary>
    Private Sub ShowVehiclereg(ByVal SeekCode As String)
        Dim StrSql As String = ""
        mChkLoop = False

        'Connect SQL
        Select Case myDatabasetype
            ' Provider codes: 0 uses OleDb, 1 uses SqlClient, and 2 uses MySql. For any other
            ' value no objects are created here, so the With block below throws and the Catch
            ' handles it.
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        ' Creates the connection a second time for the same provider. The command created in the
        ' block above is kept and bound to this new connection.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Try
            With myConn
                ' Closes the connection first if it is already open, because the connection string
                ' can only be assigned while it is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds parameters by position using "?", while the other two providers match
            ' the name @SeekCode. So the same parameter object works for all three.
            StrSql = "Select * From Vehiclereg where Vehicle_machineno =" & If(myDatabasetype = 0, "?", "@SeekCode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
                Dim prmSeek As IDbDataParameter = CType(myCmd, IDbCommand).CreateParameter()
                prmSeek.ParameterName = "@SeekCode"
                ' If SeekCode is Nothing, the parameter is bound as an empty string instead.
                prmSeek.Value = If(SeekCode, "")
                CType(myCmd, IDbCommand).Parameters.Add(prmSeek)
                mySqldr = .ExecuteReader
            End With

            ' Advances the reader only once, so only the first matching row is read. HasRows then
            ' decides which branch runs.
            mySqldr.Read()

            StrSql = ""
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_regno"), mySqldr.Item("Vehicle_regno"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_machineno"), mySqldr.Item("Vehicle_machineno"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_code"), mySqldr.Item("Vehicle_code"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_part"), mySqldr.Item("Vehicle_part"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_brandcode"), mySqldr.Item("Vehicle_brandcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_brand"), mySqldr.Item("Vehicle_brand"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_model"), mySqldr.Item("Vehicle_model"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Refproduct"), mySqldr.Item("Refproduct"))
                GridView.SetFocusedRowCellValue(GridView.Columns("ARCardtype"), mySqldr.Item("ARCardtype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_ownername"), mySqldr.Item("Vehicle_ownername"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_ownerreg"), mySqldr.Item("Vehicle_ownerreg"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_occupant"), mySqldr.Item("Vehicle_occupant"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_occupantreg"), mySqldr.Item("Vehicle_occupantreg"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationcode"), mySqldr.Item("Locationcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationdes"), mySqldr.Item("Locationdes"))
                'For Dupplicate Check
                GridView.SetFocusedRowCellValue(GridView.Columns("Dateline"), Date.Now)
                ' New rows start open (Closeacc is "N"), with Amount set to zero and Dateline set
                ' to the current time.
                GridView.SetFocusedRowCellValue(GridView.Columns("Closeacc"), "N")
                GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
                ' If CheckDup returns True, the user is asked whether to keep the duplicate.
                ' Answering No blanks the row. Answering Yes keeps the values copied above.
                If CheckDup(SeekCode, "Vehicle_machineno", GridView) = True Then
                    If MessageBox.Show(mDupMsg2, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_regno"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_machineno"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_code"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_part"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_brandcode"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_brand"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_model"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Refproduct"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("ARCardtype"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_ownername"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_ownerreg"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_occupant"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_occupantreg"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationcode"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationdes"), "")
                        'For Dupplicate Check
                        GridView.SetFocusedRowCellValue(GridView.Columns("Dateline"), Date.Now)
                        GridView.SetFocusedRowCellValue(GridView.Columns("Closeacc"), "N")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
                        ' This early exit closes the reader and the connection itself and leaves
                        ' KeyPreview unchanged. The Finally block still restores mChkLoop.
                        mySqldr.Close()
                        myConn.Close()
                        Exit Sub
                    End If
                End If
            Else
                ' No record matched. The row is blanked and re-totalled with CalcAmount unless its
                ' machine number is "-". In that case the row's values are left untouched.
                If GridView.GetFocusedRowCellValue(GridView.Columns("Vehicle_machineno")) <> "-" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_regno"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_machineno"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_code"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_part"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_brandcode"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_brand"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_model"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Refproduct"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("ARCardtype"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_ownername"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_ownerreg"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_occupant"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_occupantreg"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Locationcode"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Locationdes"), "")
                    'For Dupplicate Check
                    GridView.SetFocusedRowCellValue(GridView.Columns("Dateline"), Date.Now)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Closeacc"), "N")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
                    CalcAmount()
                End If
            End If

            mySqldr.Close()
            mChkLoop = True
            ' KeyPreview is turned off only on this successful path. It is not turned off on the
            ' early exit or when an error occurs.
            Me.KeyPreview = False
            myConn.Close()
        Catch ex As Exception
            ' Any failure, including a failed open or query, is reported by prefixing mErrorMsg to
            ' the exception text.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub
#End Region

#Region "Vehiclereg"
    ''' <summary>
    ''' Opens the location lookup as a modal dialog and, if a code was chosen, fills the location
    ''' columns through ShowLocationcode.
    ''' </summary>
    Private Sub RpLocationcode_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpLocationcode.ButtonClick
        Dim mySeek As New Frm_seeklocationcode
        ' Sets the dialog's Location to (129, 101) before it is shown.
        mySeek.Location = New Point(129, 101)
        mySeek.ShowDialog(Me)
        ' ShowDialog does not dispose the form when it closes, so it is disposed here once it
        ' returns.
        mySeek.Dispose()
        ' myFormParameterStrA is read after the dialog has closed. Trim turns Nothing into an
        ' empty string, so an empty, blank or Nothing value skips the lookup.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowLocationcode(myFormParameterStrA)
        End If
    End Sub
#End Region

End Class
