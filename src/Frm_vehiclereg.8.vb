' Loads the vehicle registration record whose machine number equals SeekCode into this form's
' controls and switches the title to edit mode. The connection and command classes are picked from
' myDatabasetype, and the method works through the shared fields myConn, myCmd and mySqldr and the
' connection string myStrConn. It opens the connection, runs a select with one parameter, and
' copies the first returned row column by column into text boxes, date editors, a numeric box and
' combo boxes, mapping stored codes to list positions. If nothing matches, the form is left as it
' was; any exception is shown as a warning that starts with mErrorMsg.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.Math


Partial Public Class Frm_vehiclereg
    Inherits System.Windows.Forms.Form

#Region "Method"
    ''' <summary>
    ''' SeekCode must equal Vehicle_machineno exactly; if several rows share it, only the first row
    ''' the reader returns is shown.
    ''' </summary>
    Private Sub ShowVehicle(ByVal SeekCode As String)
        ' 0 selects OLE DB, 1 SQL Server and 2 MySQL; any other value leaves myConn and myCmd as
        ' they were, so they must already hold usable objects.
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
                ' Closing first lets the connection string be reassigned, since it cannot be
                ' changed while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OLE DB binds parameters by position through "?" and ignores their names, so the
            ' single parameter added below fills the placeholder; the other providers match it by
            ' the name @Vehicle_machineno.
            If myDatabasetype = 0 Then
                mySql = "Select * From Vehiclereg Where Vehicle_machineno=? "
            Else
                mySql = "Select * From Vehiclereg Where Vehicle_machineno=@Vehicle_machineno "
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                ' CreateParameter comes from the provider command built above, so the parameter
                ' type always matches that provider.
                Dim myParam As IDbDataParameter = .CreateParameter()
                myParam.ParameterName = "@Vehicle_machineno"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With

            ' Read moves to the first row; when nothing matches, HasRows is False and no control
            ' is touched.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Text boxes and codes read a NULL as an empty string. A NULL in a date, a number
                ' or a day and month column cannot be converted, so it raises an exception that
                ' lands in the Catch; the fields already filled keep their new values and the
                ' title mode is not changed.
                TxtVehicle_machineno.Text = mySqldr.Item("Vehicle_machineno")
                TxtVehicle_code.Text = mySqldr.Item("Vehicle_code").ToString()
                TxtVehicle_part.Text = mySqldr.Item("Vehicle_part").ToString()
                TxtVehicle_brandcode.Text = mySqldr.Item("Vehicle_brandcode").ToString()
                TxtVehicle_brand.Text = mySqldr.Item("Vehicle_brand").ToString()
                TxtVehicle_model.Text = mySqldr.Item("Vehicle_model").ToString()
                TxtVehicle_color.Text = mySqldr.Item("Vehicle_color").ToString()
                TxtVehicle_modelyear.Text = mySqldr.Item("Vehicle_modelyear").ToString()
                TxtVehicle_tankno.Text = mySqldr.Item("Vehicle_tankno").ToString()
                TxtVehicle_size.Value = mySqldr.Item("Vehicle_size")
                TxtVehicle_machinedetail.Text = mySqldr.Item("Vehicle_machinedetail").ToString()
                ' Any gear code other than "M", NULL included, selects the second entry.
                If mySqldr.Item("Vehicle_gear").ToString() = "M" Then
                    ComboVehicle_gear.SelectedIndex = 0
                Else
                    ComboVehicle_gear.SelectedIndex = 1
                End If
                TxtVehicle_drive.Text = mySqldr.Item("Vehicle_drive").ToString()
                TxtVehicle_oiltype.Text = mySqldr.Item("Vehicle_oiltype").ToString()
                TxtVehicle_oiluse.Text = mySqldr.Item("Vehicle_oiluse").ToString()
                TxtVehicle_fueltank.Text = mySqldr.Item("Vehicle_fueltank").ToString()
                TxtVehicle_break.Text = mySqldr.Item("Vehicle_break").ToString()
                ' Only N, L and G are mapped, to 0, 1 and 2; any other code, NULL included, leaves
                ' the combo on whatever it showed before, which may belong to a vehicle displayed
                ' earlier.
                If mySqldr.Item("Vehicle_gasstatus").ToString() = "N" Then
                    ComboVehicle_gasstatus.SelectedIndex = 0
                Else
                    If mySqldr.Item("Vehicle_gasstatus").ToString() = "L" Then
                        ComboVehicle_gasstatus.SelectedIndex = 1
                    Else
                        If mySqldr.Item("Vehicle_gasstatus").ToString() = "G" Then
                            ComboVehicle_gasstatus.SelectedIndex = 2
                        End If
                    End If
                End If


                TxtVehicle_regis.DateTime = mySqldr.Item("Vehicle_regis")
                TxtVehicle_regno.Text = mySqldr.Item("Vehicle_regno").ToString()
                TxtVehicle_province.Text = mySqldr.Item("Vehicle_province").ToString()
                TxtVehicle_bookno.Text = mySqldr.Item("Vehicle_bookno").ToString()
                ' Days and months are stored from 1 while list positions start at 0, so a stored
                ' day of 15 selects index 14. A stored 0 gives -1 and clears the selection, and a
                ' value past the end of the list raises an exception that is handled below.
                ComboVehicle_expday.SelectedIndex = mySqldr.Item("Vehicle_expday") - 1
                ComboVehicle_expmonth.SelectedIndex = mySqldr.Item("Vehicle_expmonth") - 1
                ComboVehicle_insureday.SelectedIndex = mySqldr.Item("Vehicle_insureday") - 1
                ComboVehicle_insuremonth.SelectedIndex = mySqldr.Item("Vehicle_insuremonth") - 1
                TxtVehicle_regdate.DateTime = mySqldr.Item("Vehicle_regdate")
                TxtVehicle_ownercode.Text = mySqldr.Item("Vehicle_ownercode").ToString()
                TxtVehicle_ownertitle.Text = mySqldr.Item("Vehicle_ownertitle").ToString()
                TxtVehicle_ownername.Text = mySqldr.Item("Vehicle_ownername").ToString()
                TxtVehicle_ownerreg.Text = mySqldr.Item("Vehicle_ownerreg").ToString()
                TxtVehicle_birthday.Text = mySqldr.Item("Vehicle_birthday").ToString()
                TxtVehicle_nationality.Text = mySqldr.Item("Vehicle_nationality").ToString()
                TxtVehicle_addr1.Text = mySqldr.Item("Vehicle_addr1").ToString()
                TxtVehicle_addr2.Text = mySqldr.Item("Vehicle_addr2").ToString()
                TxtVehicle_tel.Text = mySqldr.Item("Vehicle_tel").ToString()
                TxtVehicle_occupantcode.Text = mySqldr.Item("Vehicle_occupantcode").ToString()
                TxtVehicle_occupanttitle.Text = mySqldr.Item("Vehicle_occupanttitle").ToString()
                TxtVehicle_occupant.Text = mySqldr.Item("Vehicle_occupant").ToString()
                TxtVehicle_occupantreg.Text = mySqldr.Item("Vehicle_occupantreg").ToString()
                TxtVehicle_occupantbirthday.Text = mySqldr.Item("Vehicle_occupantbirthday").ToString()
                TxtVehicle_occupantnationality.Text = mySqldr.Item("Vehicle_occupantnationality").ToString()
                TxtVehicle_occupantaddr1.Text = mySqldr.Item("Vehicle_occupantaddr1").ToString()
                TxtVehicle_occupantaddr2.Text = mySqldr.Item("Vehicle_occupantaddr2").ToString()
                TxtVehicle_occupanttel.Text = mySqldr.Item("Vehicle_occupanttel").ToString()
                TxtRefproduct.Text = mySqldr.Item("Refproduct").ToString()
                TxtRefdays.DateTime = mySqldr.Item("Refdays")
                ' NULL reads as an empty string, so an empty or NULL card type clears the
                ' selection, while a code other than 1, 2, 3 or empty keeps the previous one.
                If mySqldr.Item("Arcardtype").ToString() = "1" Then
                    ComboArcardtype.SelectedIndex = 0
                Else
                    If mySqldr.Item("Arcardtype").ToString() = "2" Then
                        ComboArcardtype.SelectedIndex = 1
                    Else
                        If mySqldr.Item("Arcardtype").ToString() = "3" Then
                            ComboArcardtype.SelectedIndex = 2
                        Else
                            If mySqldr.Item("Arcardtype").ToString() = "" Then
                                ComboArcardtype.SelectedIndex = -1
                            End If
                        End If
                    End If
                End If



                TxtLocationcode.Text = mySqldr.Item("Locationcode").ToString()
                TxtLocationdes.Text = mySqldr.Item("Locationdes").ToString()
                TxtDateline.DateTime = mySqldr.Item("Dateline")
                ' Unlike the card type, this has no clearing branch, so a status outside 1 to 3
                ' keeps the previous selection.
                If mySqldr.Item("Vehicle_status").ToString() = "1" Then
                    ComboVehicle_status.SelectedIndex = 0
                Else
                    If mySqldr.Item("Vehicle_status").ToString() = "2" Then
                        ComboVehicle_status.SelectedIndex = 1
                    Else
                        If mySqldr.Item("Vehicle_status").ToString() = "3" Then
                            ComboVehicle_status.SelectedIndex = 2
                        End If
                    End If
                End If


                ' Any status other than "I", NULL included, selects the second entry.
                If mySqldr.Item("Status").ToString() = "I" Then
                    ComboStatus.SelectedIndex = 0
                Else
                    ComboStatus.SelectedIndex = 1
                End If


                TxtRefindoc.Text = mySqldr.Item("Refindoc").ToString()
                TxtRefoutdoc.Text = mySqldr.Item("Refoutdoc").ToString()

                TxtComments.Text = mySqldr.Item("Comments").ToString()
                ' This is reached only when every column above converted, so the title changes to
                ' edit mode just for a fully loaded record.
                Me.Text = SetMode(mFormtext, "Edit")

                mySqldr.Close()
            End If
            ' This runs whether or not a row was found, so the reader is also closed in the
            ' no-match case before the connection is released.
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' The warning text is mErrorMsg followed by the exception's own message; closing the
            ' connection here means a failed lookup does not leave it open.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

#End Region
End Class
