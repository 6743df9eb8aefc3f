' Saves edits to a car record that already exists, keyed by the machine number typed on the form.
' EditData checks the edit permission, the key and the user's confirmation. It then picks the
' provider classes from myDatabasetype and checks that the Car row exists. Inside one
' ReadCommitted transaction it updates the Car row and rebuilds the picture, accessory and owner
' child rows from the grids and text boxes, then writes a log entry. SqlText and SqlNumber turn
' cell and control values into SQL literals. All statements share the form-level myConn, myCmd,
' myTr and mySqldr, so only one save can run on them at a time.
Imports DevExpress.Utils.Menu
Imports Stimulsoft.Report
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Columns
Imports Microsoft.VisualBasic.ApplicationServices
Imports DevExpress.XtraGrid

Partial Public Class Frm_car
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing and DBNull become empty text. For MySQL (type 2) backslashes are doubled first, then
    ''' every single quote is doubled, so O'Neil\A becomes O''Neil\\A there and O''Neil\A on the
    ''' other providers.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Dim result As String = ""
        If value IsNot Nothing AndAlso Not IsDBNull(value) Then result = CStr(value)
        If myDatabasetype = 2 Then result = result.Replace("\", "\\")
        Return result.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Gives the unquoted SQL form of a numeric cell value. Nothing, DBNull and blank text become 0,
    ''' the columns' default. A point is the decimal separator whatever the culture.
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        ' Text holding only spaces counts as blank, so "   " gives "0" rather than an empty value
        ' that would leave the statement without a number.
        If value Is Nothing OrElse IsDBNull(value) OrElse Trim(CStr(value)).Length = 0 Then Return "0"
        ' A Decimal of 1500.75 gives 1500.75 with no thousands separators, ready to go into the
        ' statement unquoted.
        Return Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub EditData()
        ' Without edit rights the method returns silently, with no message.
        If mCanedit = "N" Then Exit Sub

        ' The machine number is the key in every WHERE clause and child row below, so a blank one
        ' stops the save before any connection is opened.
        If Trim(TxtCar_machineno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Value 0 pairs OleDb classes, 1 SQL Server client classes and 2 MySQL client classes.
        ' Every later command, including the log call, runs on the pair chosen here.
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

        Dim mySql As String = ""
        Dim i As Integer
        Dim myCarpic As String

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()

            myConn.ConnectionString = myStrConn

            myConn.Open()

            ' Existence check, run before the transaction starts. If no row matches, the method
            ' exits here with nothing written.
            mySql = "Select * From  Car "
            mySql = mySql & "Where Car_machineno='" & SqlText(TxtCar_machineno.Text) & "' "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ' Read is called once, and HasRows then tells whether the key matched any row.
            mySqldr.Read()

            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            Else
                ' The reader is closed in both branches because the same connection then runs the
                ' transaction's commands.
                mySqldr.Close()
            End If

            ' Every write below is enlisted in this transaction, so the Catch rollback can undo
            ' all of them together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mySql = "Update Car Set "
            mySql = mySql & "Car_code='" & SqlText(TxtCar_code.Text) & "',"
            mySql = mySql & "Car_part='" & SqlText(TxtCar_part.Text) & "',"
            mySql = mySql & "Car_brandcode='" & SqlText(TxtCar_brandcode.Text) & "',"
            mySql = mySql & "Car_brand='" & SqlText(TxtCar_brand.Text) & "',"
            mySql = mySql & "Car_model='" & SqlText(TxtCar_model.Text) & "',"
            mySql = mySql & "Car_color='" & SqlText(TxtCar_color.Text) & "',"
            mySql = mySql & "Car_modelyear=" & TxtCar_modelyear.Value & ","
            mySql = mySql & "Car_tankno='" & SqlText(TxtCar_tankno.Text) & "',"
            mySql = mySql & "Car_size=" & TxtCar_size.Value & ","
            mySql = mySql & "Car_machinedetail='" & SqlText(TxtCar_machinedetail.Text) & "',"
            ' Only the leading character of the combo text is stored, and the rest of the item
            ' text is dropped.
            mySql = mySql & "Car_gear='" & SqlText(Mid(ComboCar_gear.Text, 1, 1)) & "',"
            mySql = mySql & "Car_drive='" & SqlText(TxtCar_drive.Text) & "',"
            mySql = mySql & "Car_oiltype='" & SqlText(TxtCar_oiltype.Text) & "',"
            mySql = mySql & "Car_oiluse='" & SqlText(TxtCar_oiluse.Text) & "',"
            mySql = mySql & "Car_fueltank='" & SqlText(TxtCar_fueltank.Text) & "',"
            mySql = mySql & "Car_break='" & SqlText(TxtCar_break.Text) & "',"
            mySql = mySql & "Car_gasstatus='" & SqlText(Mid(ComboCar_gasstatus.Text, 1, 1)) & "',"
            mySql = mySql & "Car_regis='" & CheckDate(TxtCar_regis.DateTime) & "',"
            mySql = mySql & "Car_regno='" & SqlText(TxtCar_regno.Text) & "',"
            mySql = mySql & "Car_province='" & SqlText(TxtCar_province.Text) & "',"
            mySql = mySql & "Car_bookno='" & SqlText(TxtCar_bookno.Text) & "',"
            ' Day and month combos keep their first two characters. An item beginning "05" stores
            ' 05.
            mySql = mySql & " Car_expday='" & SqlText(Mid(ComboCar_expday.Text, 1, 2)) & "',"
            mySql = mySql & " Car_expmonth='" & SqlText(Mid(ComboCar_expmonth.Text, 1, 2)) & "',"
            mySql = mySql & " Car_insureday='" & SqlText(Mid(ComboCar_insureday.Text, 1, 2)) & "',"
            mySql = mySql & " Car_insuremonth='" & SqlText(Mid(ComboCar_insuremonth.Text, 1, 2)) & "',"
            mySql = mySql & " Car_status='" & SqlText(Mid(ComboCar_status.Text, 1, 1)) & "',"
            mySql = mySql & "Comments='" & SqlText(TxtComments.Text) & "',"
            mySql = mySql & "Refproduct='" & SqlText(TxtRefproduct.Text) & "',"
            mySql = mySql & " Arcardtype='" & SqlText(Mid(ComboArcardtype.Text, 1, 1)) & "',"
            mySql = mySql & "Car_cost=" & SqlNumber(TxtCar_cost.Value) & ","
            mySql = mySql & "Other_cost=" & SqlNumber(TxtOther_cost.Value) & ","
            mySql = mySql & "Free_cost=" & SqlNumber(TxtFree_cost.Value) & ","
            mySql = mySql & "Broker=" & SqlNumber(TxtBroker.Value) & ","
            mySql = mySql & "Totalcost=" & SqlNumber(TxtTotalcost.Value) & ","
            mySql = mySql & "Totalprice=" & SqlNumber(TxtTotalprice.Value) & ","
            mySql = mySql & "Profit=" & SqlNumber(TxtProfit.Value) & ","
            mySql = mySql & "Car_stock='" & SqlText(Mid(ComboCar_stock.Text, 1, 1)) & "',"
            mySql = mySql & "Car_locationcode='" & SqlText(TxtCar_locationcode.Text) & "',"
            mySql = mySql & "Car_locationdes='" & SqlText(TxtCar_locationdes.Text) & "' "
            ' The machine number is matched here but is not in the SET list, so this method cannot
            ' change a car's key.
            mySql = mySql & " Where Car_machineno='" & SqlText(TxtCar_machineno.Text) & "' "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' Picture rows are replaced wholesale: all existing ones are deleted and the grid's
            ' current rows are inserted. Rows removed from the grid therefore disappear from the
            ' table.
            mySql = "Delete From Carpicture "
            mySql = mySql & "Where Car_machineno='" & SqlText(TxtCar_machineno.Text) & "'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' The loop reads cells through the focused row, so MoveFirst and then one MoveNext per
            ' pass keep focus on row i.
            GridView.MoveFirst()

            For i = 0 To GridView.RowCount - 1
                ' Rows with no description are skipped, but Item still comes from the grid
                ' position. Descriptions on rows 1 and 3 with row 2 blank give Items 1 and 3.
                If Convert.ToString(GridView.GetFocusedRowCellValue("Picturedes")) <> "" Then
                    mySql = "Insert Into Carpicture(Car_machineno,Item,Picturedes,Picturepath)"
                    mySql = mySql & " Values ('" & SqlText(TxtCar_machineno.Text) & "',"
                    mySql = mySql & "" & i + 1 & ","
                    mySql = mySql & "'" & SqlText(GridView.GetFocusedRowCellValue("Picturedes")) & "',"
                    If myDatabasetype = 2 Then
                        ' For MySQL the path gets the same backslash and quote doubling that
                        ' SqlText applies.
                        myCarpic = Replace(GridView.GetFocusedRowCellValue("Picturepath"), "\", "\\")
                        mySql = mySql & "'" & Replace(myCarpic, "'", "''") & "')"
                    Else
                        mySql = mySql & "'" & SqlText(GridView.GetFocusedRowCellValue("Picturepath")) & "')"
                    End If

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next

            ' Focus is put back on the first picture row once the pass ends.
            GridView.MoveFirst()

            ' Accessory rows are rebuilt the same way: delete all, then insert from the grid.
            mySql = "Delete From Caraccs "
            mySql = mySql & "Where Car_machineno='" & SqlText(TxtCar_machineno.Text) & "' "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            GridViewCaraccs.MoveFirst()

            For i = 0 To GridViewCaraccs.RowCount - 1
                ' Only rows with an accessory code are inserted.
                If GridViewCaraccs.GetFocusedRowCellValue("Accscode") <> "" Then
                    mySql = "Insert Into Caraccs(Car_machineno,Accscode,Accsdes,AccsSN,Accscount,Accsquan,Accsprice,Accsamount)"
                    mySql = mySql & " Values ('" & SqlText(TxtCar_machineno.Text) & "',"
                    mySql = mySql & "'" & SqlText(GridViewCaraccs.GetFocusedRowCellValue("Accscode")) & "',"
                    mySql = mySql & "'" & SqlText(GridViewCaraccs.GetFocusedRowCellValue("Accsdes")) & "',"
                    mySql = mySql & "'" & SqlText(GridViewCaraccs.GetFocusedRowCellValue("AccsSN")) & "',"
                    ' Accscount is written as quoted text. The quantity, price and amount that
                    ' follow are unquoted numbers, with blanks becoming 0.
                    mySql = mySql & "'" & SqlText(GridViewCaraccs.GetFocusedRowCellValue("Accscount")) & "',"
                    mySql = mySql & "" & SqlNumber(GridViewCaraccs.GetFocusedRowCellValue("Accsquan")) & ","
                    mySql = mySql & "" & SqlNumber(GridViewCaraccs.GetFocusedRowCellValue("Accsprice")) & ","
                    mySql = mySql & "" & SqlNumber(GridViewCaraccs.GetFocusedRowCellValue("Accsamount")) & ")"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewCaraccs.MoveNext()
            Next

            GridViewCaraccs.MoveFirst()

            ' A single CarOwn row is rebuilt from the owner and receiver text boxes, replacing
            ' whatever rows existed for this key.
            mySql = "Delete From CarOwn "
            mySql = mySql & "Where Car_machineno='" & SqlText(TxtCar_machineno.Text) & "' "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            mySql = "Insert Into CarOwn (Car_machineno,Personocc,Personoccname,Owntitle,Ownname,Ownaddr1,"
            mySql = mySql & " Ownaddr2,Owntel,Ownidcard,Ownicardexp,Givetitle,Givename,Giveaddr1, Giveaddr2,Givetel,"
            mySql = mySql & " Giveidcard,Giveidcardexp )"
            mySql = mySql & " Values ('" & SqlText(TxtCar_machineno.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtPersonocc.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtPersonoccname.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtOwntitle.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtOwnname.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtOwnaddr1.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtOwnaddr2.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtOwntel.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtOwnidcard.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtOwnicardexp.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtGivetitle.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtGivename.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtGiveaddr1.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtGiveaddr2.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtGivetel.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtGiveidcard.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtGiveidcardexp.Text) & "')"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' The log call gets the action code "E" and the open connection, command and
            ' transaction before Commit, and the provider variant matches the one chosen above.
            Select Case myDatabasetype
                Case 0
                    Call SaveLogAccess(Me.Text, Me.Name, TxtCar_machineno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    Call SaveLogSQLServer(Me.Text, Me.Name, TxtCar_machineno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    Call SaveLogMySQL(Me.Text, Me.Name, TxtCar_machineno.Text, "E", "", myConn, myCmd, myTr)
            End Select

            ' Commit runs only after every statement and the log call succeeded. Any exception
            ' before this point lands in the Catch instead.
            myTr.Commit()
            myConn.Close()

            ' When myClearText is "Y" the form's fields are reset after a successful save.
            If myClearText = "Y" Then
                Call ClearText()
            End If
        Catch ex As Exception
            ' Rollback runs in its own Try, so a failure there cannot replace the first error
            ' message. Such a failure can happen, for example, when the error came before
            ' BeginTransaction ran in this call.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Finally also runs after the early Exit Sub on a missing record, so the caption
            ' returns to Add mode and the connection is closed on every path past the existence
            ' check.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub
End Class
