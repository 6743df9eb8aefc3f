Imports DevExpress.XtraGrid

Partial Public Class Frm_car
    Inherits System.Windows.Forms.Form

    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        If Trim(TxtCar_machineno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                Select Case myDatabasetype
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

                Dim myStrSql As String = ""

                Try
                    With myConn
                        If .State = ConnectionState.Open Then .Close()
                        .ConnectionString = myStrConn
                        .Open()
                    End With

                    myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

                    myStrSql = "Select * From  Car Where Car_machineno='" & TxtCar_machineno.Text & "'"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myStrSql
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
                    Else
                        mySqldr.Close()
                    End If

                    myStrSql = "Insert Into Car (Car_machineno,Car_code,Car_part,Car_brandcode,Car_brand,Car_model,Car_color,Car_modelyear,"
                    myStrSql = myStrSql & "Car_tankno,Car_size,Car_machinedetail,Car_gear,Car_drive,Car_oiltype,Car_oiluse,Car_fueltank,Car_break,"
                    myStrSql = myStrSql & "Car_gasstatus,Car_regis,Car_regno,Car_province,Car_bookno,Car_expday,Car_expmonth,Car_insureday,Car_insuremonth,"
                    myStrSql = myStrSql & "Car_status,Comments,Refproduct,Arcardtype,Car_cost,Other_cost, Free_cost,Broker,Totalcost,Totalprice,Profit,Car_stock,"
                    myStrSql = myStrSql & "Car_locationcode,Car_locationdes)"
                    myStrSql = myStrSql & " Values ('" & TxtCar_machineno.Text & "',"
                    myStrSql = myStrSql & "'" & TxtCar_code.Text & "',"
                    myStrSql = myStrSql & "'" & TxtCar_part.Text & "',"
                    myStrSql = myStrSql & "'" & TxtCar_brandcode.Text & "',"
                    myStrSql = myStrSql & "'" & TxtCar_brand.Text & "',"
                    myStrSql = myStrSql & "'" & TxtCar_model.Text & "',"
                    myStrSql = myStrSql & "'" & TxtCar_color.Text & "',"
                    myStrSql = myStrSql & "" & TxtCar_modelyear.Value & ","
                    myStrSql = myStrSql & "'" & TxtCar_tankno.Text & "',"
                    myStrSql = myStrSql & "" & TxtCar_size.Value & ","
                    myStrSql = myStrSql & "'" & TxtCar_machinedetail.Text & "',"
                    myStrSql = myStrSql & "'" & Mid(ComboCar_gear.Text, 1, 1) & "',"
                    myStrSql = myStrSql & "'" & TxtCar_drive.Text & "',"
                    myStrSql = myStrSql & "'" & TxtCar_oiltype.Text & "',"
                    myStrSql = myStrSql & "'" & TxtCar_oiluse.Text & "',"
                    myStrSql = myStrSql & "'" & TxtCar_fueltank.Text & "',"
                    myStrSql = myStrSql & "'" & TxtCar_break.Text & "',"
                    myStrSql = myStrSql & "'" & Mid(ComboCar_gasstatus.Text, 1, 1) & "',"
                    myStrSql = myStrSql & "'" & CheckDate(TxtCar_regis.DateTime) & "',"
                    myStrSql = myStrSql & "'" & TxtCar_regno.Text & "',"
                    myStrSql = myStrSql & "'" & TxtCar_province.Text & "',"
                    myStrSql = myStrSql & "'" & TxtCar_bookno.Text & "',"
                    myStrSql = myStrSql & "'" & Mid(ComboCar_expday.Text, 1, 2) & "',"
                    myStrSql = myStrSql & "'" & Mid(ComboCar_expmonth.Text, 1, 2) & "',"
                    myStrSql = myStrSql & "'" & Mid(ComboCar_insureday.Text, 1, 2) & "',"
                    myStrSql = myStrSql & "'" & Mid(ComboCar_insuremonth.Text, 1, 2) & "',"
                    myStrSql = myStrSql & "'" & Mid(ComboCar_status.Text, 1, 1) & "',"
                    myStrSql = myStrSql & "'" & TxtComments.Text & "',"
                    myStrSql = myStrSql & "'" & TxtRefproduct.Text & "',"
                    myStrSql = myStrSql & "'" & Mid(ComboArcardtype.Text, 1, 1) & "',"
                    myStrSql = myStrSql & "" & TxtCar_cost.Value & ","
                    myStrSql = myStrSql & "" & TxtOther_cost.Value & ","
                    myStrSql = myStrSql & "" & TxtFree_cost.Value & ","
                    myStrSql = myStrSql & "" & TxtBroker.Value & ","
                    myStrSql = myStrSql & "" & TxtTotalcost.Value & ","
                    myStrSql = myStrSql & "" & TxtTotalprice.Value & ","
                    myStrSql = myStrSql & "" & TxtProfit.Value & ","
                    myStrSql = myStrSql & "'" & Mid(ComboCar_stock.Text, 1, 1) & "',"
                    myStrSql = myStrSql & "'" & TxtCar_locationcode.Text & "',"
                    myStrSql = myStrSql & "'" & TxtCar_locationdes.Text & "')"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myStrSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                    GridView.MoveFirst()
                    For i As Integer = 0 To GridView.RowCount - 1
                        If Convert.ToString(GridView.GetFocusedRowCellValue("Picturedes")) <> "" Then
                            myStrSql = "Insert Into Carpicture(Car_machineno,Item,Picturedes,Picturepath)"
                            myStrSql = myStrSql & " Values ('" & TxtCar_machineno.Text & "',"
                            myStrSql = myStrSql & "" & i + 1 & ","
                            myStrSql = myStrSql & "" & "'" & GridView.GetFocusedRowCellValue("Picturedes") & "',"

                            If myDatabasetype = 2 Then
                                Dim myNewPathfile As String = Replace(GridView.GetFocusedRowCellValue("Picturepath"), "\", "\\")
                                myStrSql = myStrSql & "'" & myNewPathfile & "')"
                            Else
                                myStrSql = myStrSql & "" & "'" & GridView.GetFocusedRowCellValue("Picturepath") & "')"
                            End If

                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = myStrSql
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With
                        End If
                        GridView.MoveNext()
                    Next
                    GridView.MoveFirst()

                    GridViewCaraccs.MoveFirst()
                    For i As Integer = 0 To GridViewCaraccs.RowCount - 1
                        If GridViewCaraccs.GetFocusedRowCellValue("Accscode") <> "" Then
                            myStrSql = "Insert Into Caraccs(Car_machineno,Accscode,Accsdes,AccsSN,Accscount,Accsquan,Accsprice,Accsamount)"
                            myStrSql = myStrSql & " Values ('" & TxtCar_machineno.Text & "',"
                            myStrSql = myStrSql & "" & "'" & GridViewCaraccs.GetFocusedRowCellValue("Accscode") & "',"
                            myStrSql = myStrSql & "" & "'" & GridViewCaraccs.GetFocusedRowCellValue("Accsdes") & "',"
                            myStrSql = myStrSql & "" & "'" & GridViewCaraccs.GetFocusedRowCellValue("AccsSN") & "',"
                            myStrSql = myStrSql & "" & "'" & GridViewCaraccs.GetFocusedRowCellValue("Accscount") & "',"
                            myStrSql = myStrSql & "" & SqlNumber(GridViewCaraccs.GetFocusedRowCellValue("Accsquan")) & ","
                            myStrSql = myStrSql & "" & SqlNumber(GridViewCaraccs.GetFocusedRowCellValue("Accsprice")) & ","
                            myStrSql = myStrSql & "" & SqlNumber(GridViewCaraccs.GetFocusedRowCellValue("Accsamount")) & ")"

                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = myStrSql
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With
                        End If
                        GridViewCaraccs.MoveNext()
                    Next
                    GridViewCaraccs.MoveFirst()

                    myStrSql = "Insert Into CarOwn (Car_machineno,Personocc,Personoccname,Owntitle,Ownname,Ownaddr1,"
                    myStrSql = myStrSql & "Ownaddr2,Owntel,Ownidcard,Ownicardexp,Givetitle,Givename,Giveaddr1, Giveaddr2,Givetel,"
                    myStrSql = myStrSql & "Giveidcard,Giveidcardexp)"
                    myStrSql = myStrSql & " Values ('" & TxtCar_machineno.Text & "',"
                    myStrSql = myStrSql & "'" & TxtPersonocc.Text & "',"
                    myStrSql = myStrSql & "'" & TxtPersonoccname.Text & "',"
                    myStrSql = myStrSql & "'" & TxtOwntitle.Text & "',"
                    myStrSql = myStrSql & "'" & TxtOwnname.Text & "',"
                    myStrSql = myStrSql & "'" & TxtOwnaddr1.Text & "',"
                    myStrSql = myStrSql & "'" & TxtOwnaddr2.Text & "',"
                    myStrSql = myStrSql & "'" & TxtOwntel.Text & "',"
                    myStrSql = myStrSql & "'" & TxtOwnidcard.Text & "',"
                    myStrSql = myStrSql & "'" & TxtOwnicardexp.Text & "',"
                    myStrSql = myStrSql & "'" & TxtGivetitle.Text & "',"
                    myStrSql = myStrSql & "'" & TxtGivename.Text & "',"
                    myStrSql = myStrSql & "'" & TxtGiveaddr1.Text & "',"
                    myStrSql = myStrSql & "'" & TxtGiveaddr2.Text & "',"
                    myStrSql = myStrSql & "'" & TxtGivetel.Text & "',"
                    myStrSql = myStrSql & "'" & TxtGiveidcard.Text & "',"
                    myStrSql = myStrSql & "'" & TxtGiveidcardexp.Text & "')"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myStrSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                    'Save Log
                    Select Case myDatabasetype
                        Case 0
                            SaveLogAccess(Me.Text, Me.Name, TxtCar_machineno.Text, "A", "", myConn, myCmd, myTr)
                        Case 1
                            SaveLogSQLServer(Me.Text, Me.Name, TxtCar_machineno.Text, "A", "", myConn, myCmd, myTr)
                        Case 2
                            SaveLogMySQL(Me.Text, Me.Name, TxtCar_machineno.Text, "A", "", myConn, myCmd, myTr)
                    End Select

                    myTr.Commit()
                    myConn.Close()
                    If myClearText = "Y" Then ClearText()
                Catch ex As Exception
                    MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Try
                        myTr.Rollback()
                    Catch

                    End Try
                Finally
                    myConn.Close()
                End Try
            End If
        End If
    End Sub

End Class
