' ShowCard fills the bill form's customer fields from a contract. It reads the contract from
' Arcardhead or Arcredithead, depending on whether ChkFrm is empty, then loads address and phone
' from Arhistory using the ID card that the first query returned. The shared myConn and myCmd are
' rebuilt on each call for the configured database type, and SetSeekParameter swaps in the single
' query parameter before each query. When myFormParameterStrD is "D", the flag is cleared and
' CalcPaybyDeposit runs while the connection is still open.
Imports DevExpress.XtraGrid.Columns
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    Public Sub ShowCard(ByVal SeekCode As String, _
                        ByVal ChkFrm As String)
        ' Values 0, 1 and 2 select the OleDb, SQL Server and MySQL providers; any other value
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

        Dim wStrSql As String
        Dim wSqldr As OleDbDataReader
        Dim wSqlMSsqldr As SqlDataReader
        Dim wSqlMYSqldr As MySqlDataReader
        Try
            ' An empty code returns before the new connection is opened.
            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                ' The connection is closed first because a connection string cannot be changed
                ' while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Later code branches on SelectedIndex rather than on ChkFrm, so setting the combo
            ' here is what picks the table: index 0 reads Arcardhead and index 1 reads
            ' Arcredithead.
            If ChkFrm = "" Then
                ComboCardtype.SelectedIndex = 0
            Else
                ComboCardtype.SelectedIndex = 1
            End If

            If ComboCardtype.SelectedIndex = 0 Then
                wStrSql = "Select * From Arcardhead " & _
                                " Where Contractno=@Contractno "


                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = wStrSql
                    .Connection = myConn
                    SetSeekParameter("@Contractno", SeekCode)
                    mySqldr = .ExecuteReader
                End With

                ' Read moves to the first row, so only the first matching contract is shown.
                mySqldr.Read()

                If mySqldr.HasRows = True Then
                    TxtContractno.Text = mySqldr.Item("Contractno")
                    TxtIDCard.Text = mySqldr.Item("IDCard")

                    TxtArtitle.Text = mySqldr.Item("Artitle")
                    TxtArname.Text = mySqldr.Item("Arname")

                    ComboArtype.Text = mySqldr.Item("Artype")

                    ' Taxtype is stored 1-based; for example, a stored 2 selects combo index 1.
                    ComboTaxtype.SelectedIndex = CInt(mySqldr.Item("Taxtype")) - 1
                    ' The first reader must be closed before the second query runs on the same
                    ' connection.
                    mySqldr.Close()

                    wStrSql = "Select * From Arhistory " & _
                                " Where IDcard=@IDcard "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = wStrSql
                        .Connection = myConn
                        ' The history lookup is keyed by the ID card just copied into the textbox.
                        SetSeekParameter("@IDcard", TxtIDCard.Text)
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()

                    If mySqldr.HasRows = True Then
                        TxtAraddr1.Text = mySqldr.Item("Araddr1")
                        ' ToString turns a DBNull Araddr2 or Artel into empty text.
                        TxtAraddr2.Text = mySqldr.Item("Araddr2").ToString()

                        TxtArtel.Text = mySqldr.Item("Artel").ToString()

                    End If

                    mySqldr.Close()
                End If

                ' This second Close covers the path where no contract row was found.
                mySqldr.Close()
            Else
                ' The credit branch repeats the card branch against a different head table.
                wStrSql = "Select * From Arcredithead " & _
                                " Where Contractno=@Contractno "


                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = wStrSql
                    .Connection = myConn
                    SetSeekParameter("@Contractno", SeekCode)
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()

                If mySqldr.HasRows = True Then
                    TxtContractno.Text = mySqldr.Item("Contractno")
                    TxtIDCard.Text = mySqldr.Item("IDCard")

                    TxtArtitle.Text = mySqldr.Item("Artitle")
                    TxtArname.Text = mySqldr.Item("Arname")

                    ComboArtype.Text = mySqldr.Item("Artype")

                    ComboTaxtype.SelectedIndex = CInt(mySqldr.Item("Taxtype")) - 1
                    mySqldr.Close()

                    wStrSql = "Select * From Arhistory " & _
                                " Where IDcard=@IDcard "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = wStrSql
                        .Connection = myConn
                        SetSeekParameter("@IDcard", TxtIDCard.Text)
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()

                    If mySqldr.HasRows = True Then
                        TxtAraddr1.Text = mySqldr.Item("Araddr1")
                        TxtAraddr2.Text = mySqldr.Item("Araddr2").ToString()

                        TxtArtel.Text = mySqldr.Item("Artel").ToString()

                    End If

                    mySqldr.Close()
                End If

                mySqldr.Close()
            End If

            ' The flag is consumed, so the deposit calculation runs once per request.
            If myFormParameterStrD = "D" Then
                myFormParameterStrD = ""
                CalcPaybyDeposit()
            End If

            myConn.Close()
        Catch ex As Exception
            ' Any failure is shown as a warning prefixed with mErrorMsg, and the connection is
            ' closed on this path too.
            MessageBox.Show(mErrorMsg & ex.Message, _
                        "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' CreateParameter comes from the current provider's command, so the same code serves all three
    ''' providers. Clearing the collection leaves exactly one parameter per query.
    ''' </summary>
    Private Sub SetSeekParameter(ByVal wName As String, ByVal wValue As String)
        Dim wParam As Object = myCmd.CreateParameter()
        wParam.ParameterName = wName
        wParam.Value = wValue
        myCmd.Parameters.Clear()
        myCmd.Parameters.Add(wParam)
    End Sub

End Class
