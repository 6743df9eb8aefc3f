Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.Math


Partial Public Class Frm_vehiclereg
    Inherits System.Windows.Forms.Form

#Region "Method"
    Private Sub ShowVehicle(ByVal SeekCode As String)
        ' 0 selects OleDb, 1 selects SQL Server and 2 selects MySQL. Any other value leaves myConn
        ' and myCmd as they were.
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

        'Connect to Database and Find data.
        Dim dstmp As DataSet, mySql As String = ""
        Dim myOledr As OleDbDataReader
        Dim mySqlClientdr As SqlDataReader
        Dim myMysqldr As MySqlDataReader
        Try
            With myConn
                ' The connection string cannot be changed while the connection is open, so any
                ' earlier open connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds by position through "?" and ignores the parameter name. The other
            ' providers match the name @Vehicle_machineno in the SQL.
            If myDatabasetype = 0 Then
                mySql = "Select * From Vehiclereg Where Vehicle_machineno=? "
            Else
                mySql = "Select * From Vehiclereg Where Vehicle_machineno=@Vehicle_machineno "
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                ' CreateParameter returns the parameter type of whichever provider myCmd belongs
                ' to. This lets the same code serve all three databases.
                Dim myParam As IDbDataParameter = .CreateParameter()
                myParam.ParameterName = "@Vehicle_machineno"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is loaded. HasRows reports whether the query returned
            ' any row at all, so the check still holds after Read.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                ' Item returns Object and each value is converted on assignment. A NULL in any
                ' column cannot become text or a date, so it raises an exception that lands in the
                ' Catch. The fields already filled keep their new values.
                TxtVehicle_machineno.Text = mySqldr.Item("Vehicle_machineno")
                TxtVehicle_code.Text = mySqldr.Item("Vehicle_code")
                TxtVehicle_part.Text = mySqldr.Item("Vehicle_part")
                TxtVehicle_brandcode.Text = mySqldr.Item("Vehicle_brandcode")
                TxtVehicle_brand.Text = mySqldr.Item("Vehicle_brand")
                TxtVehicle_model.Text = mySqldr.Item("Vehicle_model")
                TxtVehicle_color.Text = mySqldr.Item("Vehicle_color")
                TxtVehicle_modelyear.Text = mySqldr.Item("Vehicle_modelyear")
                TxtVehicle_tankno.Text = mySqldr.Item("Vehicle_tankno")
                TxtVehicle_size.Value = mySqldr.Item("Vehicle_size")
                TxtVehicle_machinedetail.Text = mySqldr.Item("Vehicle_machinedetail")
                ' Any value other than "M" selects index 1.
                If mySqldr.Item("Vehicle_gear") = "M" Then
                    ComboVehicle_gear.SelectedIndex = 0
                Else
                    ComboVehicle_gear.SelectedIndex = 1
                End If
                TxtVehicle_drive.Text = mySqldr.Item("Vehicle_drive")
                TxtVehicle_oiltype.Text = mySqldr.Item("Vehicle_oiltype")
                TxtVehicle_oiluse.Text = mySqldr.Item("Vehicle_oiluse")
                TxtVehicle_fueltank.Text = mySqldr.Item("Vehicle_fueltank")
                TxtVehicle_break.Text = mySqldr.Item("Vehicle_break")
                ' A code other than N, L or G leaves the previous selection in place.
                If mySqldr.Item("Vehicle_gasstatus") = "N" Then
                    ComboVehicle_gasstatus.SelectedIndex = 0
                Else
                    If mySqldr.Item("Vehicle_gasstatus") = "L" Then
                        ComboVehicle_gasstatus.SelectedIndex = 1
                    Else
                        If mySqldr.Item("Vehicle_gasstatus") = "G" Then
                            ComboVehicle_gasstatus.SelectedIndex = 2
                        End If
                    End If
                End If


                TxtVehicle_regis.DateTime = mySqldr.Item("Vehicle_regis")
                TxtVehicle_regno.Text = mySqldr.Item("Vehicle_regno")
                TxtVehicle_province.Text = mySqldr.Item("Vehicle_province")
                TxtVehicle_bookno.Text = mySqldr.Item("Vehicle_bookno")
                ' The day and month are stored 1-based, but combo indexes are 0-based. For
                ' example, day 15 selects index 14 and month 12 selects index 11. A stored 0 gives
                ' -1, which clears the selection.
                ComboVehicle_expday.SelectedIndex = mySqldr.Item("Vehicle_expday") - 1
                ComboVehicle_expmonth.SelectedIndex = mySqldr.Item("Vehicle_expmonth") - 1
                ComboVehicle_insureday.SelectedIndex = mySqldr.Item("Vehicle_insureday") - 1
                ComboVehicle_insuremonth.SelectedIndex = mySqldr.Item("Vehicle_insuremonth") - 1
                TxtVehicle_regdate.DateTime = mySqldr.Item("Vehicle_regdate")
                TxtVehicle_ownercode.Text = mySqldr.Item("Vehicle_ownercode")
                TxtVehicle_ownertitle.Text = mySqldr.Item("Vehicle_ownertitle")
                TxtVehicle_ownername.Text = mySqldr.Item("Vehicle_ownername")
                TxtVehicle_ownerreg.Text = mySqldr.Item("Vehicle_ownerreg")
                TxtVehicle_birthday.Text = mySqldr.Item("Vehicle_birthday")
                TxtVehicle_nationality.Text = mySqldr.Item("Vehicle_nationality")
                TxtVehicle_addr1.Text = mySqldr.Item("Vehicle_addr1")
                TxtVehicle_addr2.Text = mySqldr.Item("Vehicle_addr2")
                TxtVehicle_tel.Text = mySqldr.Item("Vehicle_tel")
                TxtVehicle_occupantcode.Text = mySqldr.Item("Vehicle_occupantcode")
                TxtVehicle_occupanttitle.Text = mySqldr.Item("Vehicle_occupanttitle")
                TxtVehicle_occupant.Text = mySqldr.Item("Vehicle_occupant")
                TxtVehicle_occupantreg.Text = mySqldr.Item("Vehicle_occupantreg")
                TxtVehicle_occupantbirthday.Text = mySqldr.Item("Vehicle_occupantbirthday")
                TxtVehicle_occupantnationality.Text = mySqldr.Item("Vehicle_occupantnationality")
                TxtVehicle_occupantaddr1.Text = mySqldr.Item("Vehicle_occupantaddr1")
                TxtVehicle_occupantaddr2.Text = mySqldr.Item("Vehicle_occupantaddr2")
                TxtVehicle_occupanttel.Text = mySqldr.Item("Vehicle_occupanttel")
                TxtRefproduct.Text = mySqldr.Item("Refproduct")
                TxtRefdays.DateTime = mySqldr.Item("Refdays")
                ' An empty code clears the selection. Any other unmatched code leaves the previous
                ' selection.
                If mySqldr.Item("Arcardtype") = "1" Then
                    ComboArcardtype.SelectedIndex = 0
                Else
                    If mySqldr.Item("Arcardtype") = "2" Then
                        ComboArcardtype.SelectedIndex = 1
                    Else
                        If mySqldr.Item("Arcardtype") = "3" Then
                            ComboArcardtype.SelectedIndex = 2
                        Else
                            If mySqldr.Item("Arcardtype") = "" Then
                                ComboArcardtype.SelectedIndex = -1
                            End If
                        End If
                    End If
                End If



                TxtLocationcode.Text = mySqldr.Item("Locationcode")
                TxtLocationdes.Text = mySqldr.Item("Locationdes")
                TxtDateline.DateTime = mySqldr.Item("Dateline")
                ' A status other than 1, 2 or 3 leaves the previous selection.
                If mySqldr.Item("Vehicle_status") = "1" Then
                    ComboVehicle_status.SelectedIndex = 0
                Else
                    If mySqldr.Item("Vehicle_status") = "2" Then
                        ComboVehicle_status.SelectedIndex = 1
                    Else
                        If mySqldr.Item("Vehicle_status") = "3" Then
                            ComboVehicle_status.SelectedIndex = 2
                        End If
                    End If
                End If


                ' Any value other than "I" selects index 1.
                If mySqldr.Item("Status") = "I" Then
                    ComboStatus.SelectedIndex = 0
                Else
                    ComboStatus.SelectedIndex = 1
                End If


                TxtRefindoc.Text = mySqldr.Item("Refindoc")
                TxtRefoutdoc.Text = mySqldr.Item("Refoutdoc")

                TxtComments.Text = mySqldr.Item("Comments")

                mySqldr.Close()
            End If
            ' This line runs whether or not a row was found. Closing a reader that is already
            ' closed has no effect.
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The connection is closed here too, so a failed load does not leave it open.
            myConn.Close()
            Exit Sub
        End Try
    End Sub

#End Region
End Class
