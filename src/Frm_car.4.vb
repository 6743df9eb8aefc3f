Imports DevExpress.XtraGrid

Partial Public Class Frm_car
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds value to myCmd as the next parameter and gives its place in the SQL text. Nothing and
    ''' DBNull are saved as an empty string. OleDb binds by position, so there the mark is "?".
    ''' </summary>
    Private Function SqlParam(ByVal value As Object) As String
        ' The parameter is created by myCmd itself, so it belongs to whichever provider AddData
        ' last assigned to myCmd; SqlParam must only be called after that assignment.
        Dim myParam As Object = myCmd.CreateParameter()
        If value Is Nothing OrElse IsDBNull(value) Then value = ""
        ' The name comes from how many parameters the command already holds, so the first call
        ' gives "@p0" and the second "@p1"; after Parameters.Clear the numbering starts again at
        ' "@p0".
        myParam.ParameterName = "@p" & myCmd.Parameters.Count
        myParam.Value = value
        myCmd.Parameters.Add(myParam)
        ' With "?" marks the values are matched by order alone, so the order of SqlParam calls
        ' must equal the left-to-right order of the marks in the SQL text; AddData builds each
        ' statement in that order.
        If myDatabasetype = 0 Then Return "?"
        Return myParam.ParameterName
    End Function

    ''' <summary>
    ''' Saves a new car in one transaction: a duplicate check on the machine number, the Car row,
    ''' picture rows, accessory rows, the owner row and a log entry. On any error all of it is
    ''' rolled back.
    ''' </summary>
    Private Sub AddData()
        ' When adding is not allowed the routine returns without any message.
        If mCanadd = "N" Then Exit Sub
        ' The machine number is the only required field; text made only of spaces counts as empty.
        If Trim(TxtCar_machineno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                ' The type picks matching connection and command classes, 0 OleDb, 1 SqlClient and
                ' 2 MySql, so the rest of the routine can use myConn and myCmd the same way for
                ' all three.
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
                        ' A connection string can only be changed while the connection is closed.
                        If .State = ConnectionState.Open Then .Close()
                        .ConnectionString = myStrConn
                        .Open()
                    End With

                    ' Every later statement, including the log, runs under this transaction, so
                    ' none of the rows is kept unless Commit is reached.
                    myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

                    myStrSql = "Select * From  Car Where Car_machineno=" & SqlParam(TxtCar_machineno.Text)
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myStrSql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                        ' Clearing after each execute keeps the old values out of the next
                        ' statement and restarts the parameter names at "@p0".
                        .Parameters.Clear()
                    End With
                    ' HasRows is true when at least one car already uses this machine number.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ' The transaction is left uncommitted and nothing has been written yet;
                        ' the Finally block still runs after Exit Sub.
                        mySqldr.Close()
                        myConn.Close()
                        Exit Sub
                    Else
                        mySqldr.Close()
                    End If

                    ' Each column in this list must get a value in the same position in the Values
                    ' part below.
                    myStrSql = "Insert Into Car (Car_machineno,Car_code,Car_part,Car_brandcode,Car_brand,Car_model,Car_color,Car_modelyear,"
                    myStrSql = myStrSql & "Car_tankno,Car_size,Car_machinedetail,Car_gear,Car_drive,Car_oiltype,Car_oiluse,Car_fueltank,Car_break,"
                    myStrSql = myStrSql & "Car_gasstatus,Car_regis,Car_regno,Car_province,Car_bookno,Car_expday,Car_expmonth,Car_insureday,Car_insuremonth,"
                    myStrSql = myStrSql & "Car_status,Comments,Refproduct,Arcardtype,Car_cost,Other_cost, Free_cost,Broker,Totalcost,Totalprice,Profit,Car_stock,"
                    myStrSql = myStrSql & "Car_locationcode,Car_locationdes)"
                    myStrSql = myStrSql & " Values (" & SqlParam(TxtCar_machineno.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtCar_code.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtCar_part.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtCar_brandcode.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtCar_brand.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtCar_model.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtCar_color.Text) & ","
                    ' Numeric editor values are written into the SQL text as literals, so they
                    ' take no parameter slot and do not shift the parameter numbering.
                    myStrSql = myStrSql & "" & TxtCar_modelyear.Value & ","
                    myStrSql = myStrSql & SqlParam(TxtCar_tankno.Text) & ","
                    myStrSql = myStrSql & "" & TxtCar_size.Value & ","
                    myStrSql = myStrSql & SqlParam(TxtCar_machinedetail.Text) & ","
                    ' Only the first character of the combo text is saved; for example "A - Auto"
                    ' is stored as "A".
                    myStrSql = myStrSql & SqlParam(Mid(ComboCar_gear.Text, 1, 1)) & ","
                    myStrSql = myStrSql & SqlParam(TxtCar_drive.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtCar_oiltype.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtCar_oiluse.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtCar_fueltank.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtCar_break.Text) & ","
                    myStrSql = myStrSql & SqlParam(Mid(ComboCar_gasstatus.Text, 1, 1)) & ","
                    ' The registration date is passed through CheckDate and put into the text in
                    ' single quotes instead of a parameter.
                    myStrSql = myStrSql & "'" & CheckDate(TxtCar_regis.DateTime) & "',"
                    myStrSql = myStrSql & SqlParam(TxtCar_regno.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtCar_province.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtCar_bookno.Text) & ","
                    ' Day and month combos keep their first two characters; for example "05 - May"
                    ' is stored as "05".
                    myStrSql = myStrSql & SqlParam(Mid(ComboCar_expday.Text, 1, 2)) & ","
                    myStrSql = myStrSql & SqlParam(Mid(ComboCar_expmonth.Text, 1, 2)) & ","
                    myStrSql = myStrSql & SqlParam(Mid(ComboCar_insureday.Text, 1, 2)) & ","
                    myStrSql = myStrSql & SqlParam(Mid(ComboCar_insuremonth.Text, 1, 2)) & ","
                    myStrSql = myStrSql & SqlParam(Mid(ComboCar_status.Text, 1, 1)) & ","
                    myStrSql = myStrSql & SqlParam(TxtComments.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtRefproduct.Text) & ","
                    myStrSql = myStrSql & SqlParam(Mid(ComboArcardtype.Text, 1, 1)) & ","
                    myStrSql = myStrSql & "" & TxtCar_cost.Value & ","
                    myStrSql = myStrSql & "" & TxtOther_cost.Value & ","
                    myStrSql = myStrSql & "" & TxtFree_cost.Value & ","
                    myStrSql = myStrSql & "" & TxtBroker.Value & ","
                    myStrSql = myStrSql & "" & TxtTotalcost.Value & ","
                    myStrSql = myStrSql & "" & TxtTotalprice.Value & ","
                    myStrSql = myStrSql & "" & TxtProfit.Value & ","
                    myStrSql = myStrSql & SqlParam(Mid(ComboCar_stock.Text, 1, 1)) & ","
                    myStrSql = myStrSql & SqlParam(TxtCar_locationcode.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtCar_locationdes.Text) & ")"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myStrSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                    ' The loop reads the focused row, so focus is moved to the first row and
                    ' advanced once per pass; the loop counter only counts passes.
                    GridView.MoveFirst()
                    For i As Integer = 0 To GridView.RowCount - 1
                        ' Rows with an empty description are skipped.
                        If Convert.ToString(GridView.GetFocusedRowCellValue("Picturedes")) <> "" Then
                            myStrSql = "Insert Into Carpicture(Car_machineno,Item,Picturedes,Picturepath)"
                            myStrSql = myStrSql & " Values (" & SqlParam(TxtCar_machineno.Text) & ","
                            ' Item is the row's grid position, not a count of saved rows: if row 2
                            ' has no description, rows 1 and 3 are saved with Item 1 and 3.
                            myStrSql = myStrSql & "" & i + 1 & ","
                            myStrSql = myStrSql & SqlParam(GridView.GetFocusedRowCellValue("Picturedes")) & ","
                            myStrSql = myStrSql & SqlParam(GridView.GetFocusedRowCellValue("Picturepath")) & ")"

                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = myStrSql
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        End If
                        GridView.MoveNext()
                    Next
                    ' Focus is put back on the first row so the grid looks the same after saving.
                    GridView.MoveFirst()

                    ' Accessories use the same focus-walking loop as the pictures.
                    GridViewCaraccs.MoveFirst()
                    For i As Integer = 0 To GridViewCaraccs.RowCount - 1
                        ' A row without an accessory code is not saved.
                        If GridViewCaraccs.GetFocusedRowCellValue("Accscode") <> "" Then
                            myStrSql = "Insert Into Caraccs(Car_machineno,Accscode,Accsdes,AccsSN,Accscount,Accsquan,Accsprice,Accsamount)"
                            myStrSql = myStrSql & " Values (" & SqlParam(TxtCar_machineno.Text) & ","
                            myStrSql = myStrSql & SqlParam(GridViewCaraccs.GetFocusedRowCellValue("Accscode")) & ","
                            myStrSql = myStrSql & SqlParam(GridViewCaraccs.GetFocusedRowCellValue("Accsdes")) & ","
                            myStrSql = myStrSql & SqlParam(GridViewCaraccs.GetFocusedRowCellValue("AccsSN")) & ","
                            myStrSql = myStrSql & SqlParam(GridViewCaraccs.GetFocusedRowCellValue("Accscount")) & ","
                            ' Quantity, price and amount go through SqlNumber and are written into
                            ' the text as literals, not parameters.
                            myStrSql = myStrSql & "" & SqlNumber(GridViewCaraccs.GetFocusedRowCellValue("Accsquan")) & ","
                            myStrSql = myStrSql & "" & SqlNumber(GridViewCaraccs.GetFocusedRowCellValue("Accsprice")) & ","
                            myStrSql = myStrSql & "" & SqlNumber(GridViewCaraccs.GetFocusedRowCellValue("Accsamount")) & ")"

                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = myStrSql
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        End If
                        GridViewCaraccs.MoveNext()
                    Next
                    GridViewCaraccs.MoveFirst()

                    ' One owner row is saved per car, keyed by the same machine number as the Car
                    ' row.
                    myStrSql = "Insert Into CarOwn (Car_machineno,Personocc,Personoccname,Owntitle,Ownname,Ownaddr1,"
                    myStrSql = myStrSql & "Ownaddr2,Owntel,Ownidcard,Ownicardexp,Givetitle,Givename,Giveaddr1, Giveaddr2,Givetel,"
                    myStrSql = myStrSql & "Giveidcard,Giveidcardexp)"
                    myStrSql = myStrSql & " Values (" & SqlParam(TxtCar_machineno.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtPersonocc.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtPersonoccname.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtOwntitle.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtOwnname.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtOwnaddr1.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtOwnaddr2.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtOwntel.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtOwnidcard.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtOwnicardexp.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtGivetitle.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtGivename.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtGiveaddr1.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtGiveaddr2.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtGivetel.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtGiveidcard.Text) & ","
                    myStrSql = myStrSql & SqlParam(TxtGiveidcardexp.Text) & ")"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myStrSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With

                    'Save Log
                    Select Case myDatabasetype
                        ' The log goes through the same connection, command and transaction with
                        ' action "A", so it is committed or rolled back together with the car
                        ' data.
                        Case 0
                            SaveLogAccess(Me.Text, Me.Name, TxtCar_machineno.Text, "A", "", myConn, myCmd, myTr)
                        Case 1
                            SaveLogSQLServer(Me.Text, Me.Name, TxtCar_machineno.Text, "A", "", myConn, myCmd, myTr)
                        Case 2
                            SaveLogMySQL(Me.Text, Me.Name, TxtCar_machineno.Text, "A", "", myConn, myCmd, myTr)
                    End Select

                    ' Commit happens only after every insert and the log have succeeded; the form
                    ' is cleared afterwards only when myClearText is "Y".
                    myTr.Commit()
                    myConn.Close()
                    If myClearText = "Y" Then ClearText()
                Catch ex As Exception
                    ' The message shows the error text after the standard error prefix.
                    MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' A failed rollback is ignored so that the Finally block can still close the
                    ' connection.
                    Try
                        myTr.Rollback()
                    Catch

                    End Try
                Finally
                    ' Runs on every path, including the duplicate exit and after an error; closing
                    ' an already closed connection does no harm.
                    myConn.Close()
                End Try
            End If
        End If
    End Sub

End Class
