' Saves a new "Other" record and its picture rows to an Access (OleDb), SQL Server or MySQL
' database, chosen by myDatabasetype. ParamName and AddParam build the placeholders and values for
' each command. AddData checks permission, requires an ID and asks the user to confirm. It then
' opens a connection, rejects duplicate IDs, inserts the master row and one row per described grid
' picture, and writes a log entry. All of these writes share one transaction, so they are
' committed or rolled back together.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_other
    Inherits System.Windows.Forms.Form

    Private Function ParamName(ByVal name As String) As String
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@" & name
    End Function

    Private Sub AddParam(ByVal name As String, ByVal value As Object)
        Dim prm As Object = myCmd.CreateParameter()
        prm.ParameterName = "@" & name
        prm.Value = value
        myCmd.Parameters.Add(prm)
    End Sub

    ''' <summary>
    ''' Permission flag "N" blocks adding entirely, and the method returns without any message.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then
            Exit Sub
        End If

        ' The ID is trimmed only for this check. The untrimmed text is what gets stored and
        ' compared.
        If Trim(TxtOtherID.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Creates a matching connection and command pair for the provider. Any other type value
        ' leaves myConn and myCmd as they were.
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

        Dim sql As String = ""
        Try
            With myConn
                ' A connection that is still open is closed before its connection string is
                ' replaced.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
            End With
            '### Duplicate Master ##########
            sql = "Select * From  Other Where OtherID =" & ParamName("OtherID")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                ' The same ID value is bound here as in the insert below. This makes the duplicate
                ' check match exactly what would be saved.
                AddParam("OtherID", TxtOtherID.Text)
                mySqldr = .ExecuteReader
            End With
            ' Read is called before HasRows, but HasRows alone decides the duplicate case. The
            ' reader must be closed before the same connection runs the insert.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            '### Save Master ##########
            sql = "Insert Into Other(OtherID,Other_code,Other_part,Other_brandcode,Other_brand,"
            sql = sql & " Otherdes1,Otherdes2,Otherdes3,Otherdes4,Otherdes5,Other_status,"
            sql = sql & " Refproduct,Arcardtype,Other_cost,Other_price,Profit,Other_count, "
            sql = sql & " Other_stock,Other_locationcode,Other_locationdes)"
            sql = sql & " Values (" & ParamName("OtherID") & ","
            sql = sql & ParamName("Other_code") & ","
            sql = sql & ParamName("Other_part") & ","
            sql = sql & ParamName("Other_brandcode") & ","
            sql = sql & ParamName("Other_brand") & ","
            sql = sql & ParamName("Otherdes1") & ","
            sql = sql & ParamName("Otherdes2") & ","
            sql = sql & ParamName("Otherdes3") & ","
            sql = sql & ParamName("Otherdes4") & ","
            sql = sql & ParamName("Otherdes5") & ","
            sql = sql & ParamName("Other_status") & ","
            sql = sql & ParamName("Refproduct") & ","
            sql = sql & ParamName("Arcardtype") & ","
            sql = sql & ParamName("Other_cost") & ","
            sql = sql & ParamName("Other_price") & ","
            sql = sql & ParamName("Profit") & ","
            sql = sql & ParamName("Other_count") & ","
            sql = sql & ParamName("Other_stock") & ","
            sql = sql & ParamName("Other_locationcode") & ","
            sql = sql & ParamName("Other_locationdes") & ")"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParam("OtherID", TxtOtherID.Text)
                AddParam("Other_code", TxtOther_code.Text)
                AddParam("Other_part", TxtOther_part.Text)
                AddParam("Other_brandcode", TxtOther_brandcode.Text)
                AddParam("Other_brand", TxtOther_brand.Text)
                AddParam("Otherdes1", TxtOtherdes1.Text)
                AddParam("Otherdes2", TxtOtherdes2.Text)
                AddParam("Otherdes3", TxtOtherdes3.Text)
                AddParam("Otherdes4", TxtOtherdes4.Text)
                AddParam("Otherdes5", TxtOtherdes5.Text)
                ' Only the first character of the combo text is stored. An empty combo gives an
                ' empty string.
                AddParam("Other_status", Mid(ComboOther_status.Text, 1, 1))
                AddParam("Refproduct", TxtRefproduct.Text)
                AddParam("Arcardtype", Mid(ComboArcardtype.Text, 1, 1))
                AddParam("Other_cost", TxtOther_cost.Value)
                AddParam("Other_price", TxtOther_price.Value)
                AddParam("Profit", TxtProfit.Value)
                ' The count is passed as raw text, unlike cost, price and profit, which pass the
                ' numeric Value.
                AddParam("Other_count", TxtOther_count.Text)
                AddParam("Other_stock", Mid(ComboOther_stock.Text, 1, 1))
                AddParam("Other_locationcode", TxtOther_locationcode.Text)
                AddParam("Other_locationdes", TxtOther_locationdes.Text)
                .ExecuteNonQuery()
            End With
            '###-- Save File Master --
            Dim i As Integer
            ' The loop walks the grid by moving the focused row and reading its cells, so the
            ' focus must start at the first row. Item comes from the loop index, not from a
            ' running count of inserted rows. If rows 0 and 2 have descriptions and row 1 does
            ' not, the stored items are 1 and 3.
            GridView.MoveFirst()
            For i = 0 To Me.GridView.RowCount - 1
                If Convert.ToString(GridView.GetFocusedRowCellValue("Picturedes")) <> "" Then
                    sql = "Insert Into Otherpicture(OtherID,Item,Picturedes,Picturepath)"
                    sql = sql & " Values (" & ParamName("OtherID") & ","
                    sql = sql & ParamName("Item") & ","
                    sql = sql & ParamName("Picturedes") & ","
                    sql = sql & ParamName("Picturepath") & ")"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        AddParam("OtherID", TxtOtherID.Text)
                        AddParam("Item", i + 1)
                        ' Concatenating with "" turns the cell value into a string before it is
                        ' bound.
                        AddParam("Picturedes", "" & GridView.GetFocusedRowCellValue("Picturedes"))
                        AddParam("Picturepath", "" & GridView.GetFocusedRowCellValue("Picturepath"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next
            ' Focus goes back to the first row so the grid shows the same position as before the
            ' save.
            GridView.MoveFirst()
            ' Parameters are cleared so the log routine starts with an empty parameter list on the
            ' shared command.
            myCmd.Parameters.Clear()
            ''' ##############################
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtOtherID.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtOtherID.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtOtherID.Text, "A", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            ' The form is cleared only after a successful commit, and only when the setting is
            ' "Y".
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback has its own empty handler because myTr may be Nothing, if the failure came
            ' before BeginTransaction, or already committed, if the failure came later. A second
            ' error there would otherwise hide the first message.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' The connection is closed on every path, including the duplicate exit and errors.
            myConn.Close()
        End Try
    End Sub

End Class
