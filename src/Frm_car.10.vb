' Looks up one car by its machine number and fills the form with it from an Access, SQL Server or
' MySQL database, chosen by myDatabasetype. ShowCar creates provider-specific connection and
' command objects in the shared myConn and myCmd and opens the connection with myStrConn. It then
' reads the Car row through the shared reader mySqldr into text boxes and combos. When that row
' exists, it fills the picture and accessory grids through a data adapter and reads the CarOwn row
' into the owner fields, closing each reader before the next query runs on the same connection.
' Any failure is shown in a message box and the connection is closed.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_car
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SeekCode is the Car_machineno value bound as a parameter to every query here. If no Car row
    ''' matches, the controls keep whatever they held before and the title is not switched to edit
    ''' mode.
    ''' </summary>
    Private Sub ShowCar(ByVal SeekCode As String)

        ' New connection and command objects are created on each call so they match the current
        ' provider; a value outside these three cases leaves myConn and myCmd as they were.
        Select Case myDatabasetype

            Case eDatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case eDatabaseType.SQLServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case eDatabaseType.MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim myDs As DataSet
        Dim mySql As String = ""
        Dim myMaster As OleDb.OleDbDataReader
        Dim myMaster_SQL As SqlClient.SqlDataReader
        Dim myMaster_MySQL As MySqlDataReader
        Try
            With myConn
                ' A connection string cannot be changed while the connection is open, so an open
                ' connection is closed before the string is assigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn

                .Open()
            End With


            '******************************************ลอยรูป
            If Not Picture.Image Is Nothing Then
                ' Disposing the old image frees its resources before the reference is cleared,
                ' which leaves the picture box empty for the car being loaded.
                Picture.Image.Dispose()
                Picture.Image = Nothing
            End If
            '******************************************
            mySql = "Select * From Car " & _
                     "Where Car_machineno=@Car_machineno "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                ' myCmd is reused across queries, so earlier parameters are removed before the
                ' machine number is bound.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Car_machineno", SeekCode)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is used; HasRows then tells whether the query returned
            ' any row at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' A matching row exists, so the title is rebuilt from mFormtext through SetMode
                ' with the Edit mode.
                Me.Text = SetMode(mFormtext, "Edit")
                TxtCar_machineno.Text = mySqldr.Item("Car_machineno")
                TxtCar_code.Text = mySqldr.Item("Car_code")
                TxtCar_part.Text = mySqldr.Item("Car_part")
                TxtCar_brandcode.Text = mySqldr.Item("Car_brandcode")
                TxtCar_brand.Text = mySqldr.Item("Car_brand")
                TxtCar_model.Text = mySqldr.Item("Car_model")
                TxtCar_color.Text = mySqldr.Item("Car_color")
                TxtCar_modelyear.Text = mySqldr.Item("Car_modelyear")
                TxtCar_tankno.Text = mySqldr.Item("Car_tankno")
                TxtCar_size.Value = mySqldr.Item("Car_size")
                TxtCar_machinedetail.Text = mySqldr.Item("Car_machinedetail")
                ' A Car_gear of M selects the first entry; every other code selects the second.
                If mySqldr.Item("Car_gear") = "M" Then
                    ComboCar_gear.SelectedIndex = 0
                Else
                    ComboCar_gear.SelectedIndex = 1
                End If
                TxtCar_drive.Text = mySqldr.Item("Car_drive")
                TxtCar_oiltype.Text = mySqldr.Item("Car_oiltype")
                TxtCar_oiluse.Text = mySqldr.Item("Car_oiluse")
                TxtCar_fueltank.Text = mySqldr.Item("Car_fueltank")
                TxtCar_break.Text = mySqldr.Item("Car_break")
                ' The codes N, L and G map to indexes 0, 1 and 2; any other code leaves the
                ' current selection unchanged.
                If mySqldr.Item("Car_gasstatus") = "N" Then
                    ComboCar_gasstatus.SelectedIndex = 0
                ElseIf mySqldr.Item("Car_gasstatus") = "L" Then
                    ComboCar_gasstatus.SelectedIndex = 1
                ElseIf mySqldr.Item("Car_gasstatus") = "G" Then
                    ComboCar_gasstatus.SelectedIndex = 2
                End If
                TxtCar_regis.DateTime = mySqldr.Item("Car_regis")
                TxtCar_regno.Text = mySqldr.Item("Car_regno")
                TxtCar_province.Text = mySqldr.Item("Car_province")
                TxtCar_bookno.Text = mySqldr.Item("Car_bookno")
                ' The day, month and status columns are stored starting at 1, while combo indexes
                ' start at 0, so one is subtracted: a Car_expmonth of 12 selects index 11.
                ComboCar_expday.SelectedIndex = mySqldr.Item("Car_expday") - 1
                ComboCar_expmonth.SelectedIndex = mySqldr.Item("Car_expmonth") - 1
                ComboCar_insureday.SelectedIndex = mySqldr.Item("Car_insureday") - 1
                ComboCar_insuremonth.SelectedIndex = mySqldr.Item("Car_insuremonth") - 1
                ComboCar_status.SelectedIndex = mySqldr.Item("Car_status") - 1
                TxtComments.Text = mySqldr.Item("Comments")
                TxtRefproduct.Text = mySqldr.Item("Refproduct")
                ' The codes 1 to 3 select entries 0 to 2, and an empty code clears the selection
                ' with -1; any other value keeps the previous selection.
                If mySqldr.Item("Arcardtype") = "1" Then
                    ComboArcardtype.SelectedIndex = 0
                ElseIf mySqldr.Item("Arcardtype") = "2" Then
                    ComboArcardtype.SelectedIndex = 1
                ElseIf mySqldr.Item("Arcardtype") = "3" Then
                    ComboArcardtype.SelectedIndex = 2
                ElseIf mySqldr.Item("Arcardtype") = "" Then
                    ComboArcardtype.SelectedIndex = -1
                End If
                ' The cost, price and profit figures are copied as stored; none of them is
                ' recalculated here.
                TxtCar_cost.Value = mySqldr.Item("Car_cost")
                TxtOther_cost.Value = mySqldr.Item("Other_cost")
                TxtFree_cost.Value = mySqldr.Item("Free_cost")
                TxtBroker.Value = mySqldr.Item("Broker")
                TxtTotalcost.Value = mySqldr.Item("Totalcost")
                TxtTotalprice.Value = mySqldr.Item("Totalprice")
                TxtProfit.Value = mySqldr.Item("Profit")
                If mySqldr.Item("Car_stock") = "Y" Then
                    ComboCar_stock.SelectedIndex = 0
                Else
                    ComboCar_stock.SelectedIndex = 1
                End If
                TxtCar_locationcode.Text = mySqldr.Item("Car_locationcode")
                TxtCar_locationdes.Text = mySqldr.Item("Car_locationdes")
                ' The reader is closed before the following queries because they reuse the same
                ' connection, and an open reader would block further commands on it.
                mySqldr.Close()
                'end main
                'upload pic
                '******************************************
                mySql = "Select * From Carpicture  " & _
                        "Where Car_machineno=@Car_machineno " & _
                        "Order by  Item"
                ' A data adapter for the matching provider fills a table with this car's pictures,
                ' ordered by Item. The connection is already open, so Fill leaves it open for the
                ' following queries.
                Select Case myDatabasetype
                    Case eDatabaseType.Access
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    Case eDatabaseType.SQLServer
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    Case eDatabaseType.MySQL
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Car_machineno", SeekCode)
                myDs = New DataSet
                myAdapter.Fill(myDs, "Carpicture")
                Dim carpicture As DataTable
                carpicture = myDs.Tables("Carpicture")
                ' Binding the grid to the filled table shows each picture row as a grid row.
                GridControl.DataSource = carpicture
                '******************************************'07-05-2009


                'accessories
                mySql = "Select * From Caraccs  " & _
                        "Where Car_machineno=@Car_machineno " & _
                        "Order by  Accscode"
                ' The accessory rows are loaded the same way, ordered by Accscode.
                Select Case myDatabasetype
                    Case eDatabaseType.Access
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    Case eDatabaseType.SQLServer
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    Case eDatabaseType.MySQL
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Car_machineno", SeekCode)
                ' A new DataSet is used so that the table already bound to the picture grid is not
                ' changed.
                myDs = New DataSet
                myAdapter.Fill(myDs, "Caraccs")
                Dim caraccs As DataTable
                caraccs = myDs.Tables("Caraccs")
                GridControlCaraccs.DataSource = caraccs


                mySql = "Select * From CarOwn " & _
                        "Where Car_machineno=@Car_machineno "
                ' The owner query reuses myCmd, so its parameter list is cleared again before the
                ' machine number is bound.
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Car_machineno", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                ' A car with no CarOwn row gets empty owner fields.
                If mySqldr.Read() Then
                    TxtPersonocc.Text = mySqldr.Item("Personocc")
                    TxtPersonoccname.Text = mySqldr.Item("Personoccname")
                    TxtOwntitle.Text = mySqldr.Item("Owntitle")
                    TxtOwnname.Text = mySqldr.Item("Ownname")
                    TxtOwnaddr1.Text = mySqldr.Item("Ownaddr1")
                    TxtOwnaddr2.Text = mySqldr.Item("Ownaddr2")
                    TxtOwntel.Text = mySqldr.Item("Owntel")
                    TxtOwnidcard.Text = mySqldr.Item("Ownidcard")
                    TxtOwnicardexp.Text = mySqldr.Item("Ownicardexp")
                    TxtGivetitle.Text = mySqldr.Item("Givetitle")
                    TxtGivename.Text = mySqldr.Item("Givename")
                    TxtGiveaddr1.Text = mySqldr.Item("Giveaddr1")
                    TxtGiveaddr2.Text = mySqldr.Item("Giveaddr2")
                    TxtGivetel.Text = mySqldr.Item("Givetel")
                    TxtGiveidcard.Text = mySqldr.Item("Giveidcard")
                    TxtGiveidcardexp.Text = mySqldr.Item("Giveidcardexp")
                Else
                    TxtPersonocc.Text = ""
                    TxtPersonoccname.Text = ""
                    TxtOwntitle.Text = ""
                    TxtOwnname.Text = ""
                    TxtOwnaddr1.Text = ""
                    TxtOwnaddr2.Text = ""
                    TxtOwntel.Text = ""
                    TxtOwnidcard.Text = ""
                    TxtOwnicardexp.Text = ""
                    TxtGivetitle.Text = ""
                    TxtGivename.Text = ""
                    TxtGiveaddr1.Text = ""
                    TxtGiveaddr2.Text = ""
                    TxtGivetel.Text = ""
                    TxtGiveidcard.Text = ""
                    TxtGiveidcardexp.Text = ""
                End If
                mySqldr.Close()
                'end main
                '******************************************
            End If


            ' This line is reached both after a car is loaded and when no Car row matched; in the
            ' second case, it is what closes the Car reader before the connection is closed.
            mySqldr.Close()
            myConn.Close()


        Catch ex As Exception
            ' An error from any step, including a column value that cannot be converted for its
            ' control, ends the load here, with mErrorMsg placed before the provider's message.
            ' Controls filled before the failure keep their new values.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

End Class
