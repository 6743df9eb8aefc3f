' Loads one property record, chosen by its ID, into the form's controls and fills the picture grid
' with that property's rows from Propertypicture, ordered by Item. The provider is picked from
' myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL). The shared myConn, myCmd, mySqldr and myAdapter
' fields are rebuilt for that provider on each load. The reader must be closed before the adapter
' runs its second query on the same connection. The print and design toolbar buttons both hand off
' to PrintData with a one-letter mode.
Imports System.Data.SqlClient

Partial Public Class Frm_property
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaves the controls untouched when no row matches. Errors from opening, querying or reading
    ''' any field are shown in a message box rather than thrown to the caller.
    ''' </summary>
    Private Sub ShowProperty(ByVal SeekCode As String)
        ' Any other myDatabasetype value leaves the previous connection and command objects in
        ' place.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim strSql As String = ""
        Dim ds As DataSet
        ' OleDb binds parameters by position, so it gets the "?" placeholder, while the named
        ' providers match @PropertyID. The same parameter name is still added below for all three,
        ' and a Nothing SeekCode is sent as an empty string.
        Dim idParam As String = If(myDatabasetype = 0, "?", "@PropertyID")
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            strSql = "Select * From Property Where PropertyID=" & idParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.AddWithValue("@PropertyID", If(SeekCode, ""))
                mySqldr = .ExecuteReader()
            End With
            ' Read is called once, so only the first matching row is loaded into the form.
            mySqldr.Read()
            If mySqldr.HasRows Then
                Text = SetMode(mFormtext, "Edit")
                Me.TxtPropertyID.Text = mySqldr.Item("PropertyID")
                Me.TxtProperty_code.Text = mySqldr.Item("Property_code")
                Me.TxtProperty_part.Text = mySqldr.Item("Property_part")
                Me.TxtProperty_no.Text = mySqldr.Item("Property_no")
                Me.TxtProperty_page.Text = mySqldr.Item("Property_page")
                Me.TxtProperty_zone.Text = mySqldr.Item("Property_zone")
                Me.TxtProperty_province.Text = mySqldr.Item("Property_province")
                Me.TxtProperty_area.Text = mySqldr.Item("Property_area")
                Me.TxtProperty_day.Text = mySqldr.Item("Property_day")
                Me.TxtProperty_estprice.Value = mySqldr.Item("Property_estprice")
                Me.TxtProperty_bank.Text = mySqldr.Item("Property_bank")
                Me.TxtProperty_bankday.Text = mySqldr.Item("Property_bankday")
                Me.TxtBank_estprice.Value = mySqldr.Item("Bank_estprice")
                Me.TxtBank_estdes.Text = mySqldr.Item("Bank_estdes")
                Me.TxtLanddes1.Text = mySqldr.Item("Landdes1")
                Me.TxtLanddes2.Text = mySqldr.Item("Landdes2")
                Me.TxtLanddes3.Text = mySqldr.Item("Landdes3")
                Me.TxtLanddes4.Text = mySqldr.Item("Landdes4")
                Me.TxtLanddes5.Text = mySqldr.Item("Landdes5")
                Me.TxtLandzone.Text = mySqldr.Item("Landzone")
                Me.TxtLanddes.Text = mySqldr.Item("Landdes")
                Me.TxtOwncode.Text = mySqldr.Item("Owncode")
                Me.TxtOwntitle.Text = mySqldr.Item("Owntitle")
                Me.TxtOwnname.Text = mySqldr.Item("Ownname")
                Me.TxtOwnaddr1.Text = mySqldr.Item("Ownaddr1")
                Me.TxtOwnaddr2.Text = mySqldr.Item("Ownaddr2")
                Me.TxtOwntel.Text = mySqldr.Item("Owntel")
                Me.TxtComments.Text = mySqldr.Item("Comments")
                Me.TxtRefproduct.Text = mySqldr.Item("Refproduct")
                ' Card type codes "1", "2" and "3" map to combo indexes 0 to 2, so "2" selects
                ' index 1. An empty code clears the selection, and any other code leaves the
                ' current selection unchanged.
                If (mySqldr.Item("Arcardtype") = "1") Then
                    ComboArcardtype.SelectedIndex = 0
                ElseIf (mySqldr.Item("Arcardtype") = "2") Then
                    ComboArcardtype.SelectedIndex = 1
                ElseIf (mySqldr.Item("Arcardtype") = "3") Then
                    ComboArcardtype.SelectedIndex = 2
                ElseIf (mySqldr.Item("Arcardtype") = "") Then
                    ComboArcardtype.SelectedIndex = -1
                End If
                Me.TxtProperty_cost.Value = mySqldr.Item("Property_cost")
                Me.TxtProperty_price.Value = mySqldr.Item("Property_price")
                Me.TxtProperty_pricedes.Text = mySqldr.Item("Property_pricedes")
                Me.TxtProfit.Value = mySqldr.Item("Profit")
                ' Only "Y" selects the first stock entry; every other value selects the second.
                If (mySqldr.Item("Property_stock") = "Y") Then
                    ComboProperty_stock.SelectedIndex = 0
                Else
                    ComboProperty_stock.SelectedIndex = 1
                End If
                Me.TxtLatitude.Text = mySqldr.Item("Latitude")
                Me.TxtLongitude.Text = mySqldr.Item("Longitude")
                ' The reader is closed here because the adapter below runs its query on the same
                ' open connection.
                mySqldr.Close()
                strSql = "Select * From Propertypicture  Where PropertyID=" & idParam & " Order by  Item "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(strSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
                End Select
                ' The picture query reuses the SeekCode value and placeholder, so both queries
                ' look up the same property.
                myAdapter.SelectCommand.Parameters.AddWithValue("@PropertyID", If(SeekCode, ""))
                ds = New DataSet
                myAdapter.Fill(ds, "Propertypicture")
                ' The grid binds to the table the adapter just filled. When no property row is
                ' found, this step is skipped and the grid keeps whatever it showed before.
                GridControl.DataSource = ds.Tables("Propertypicture")
            End If
            ' This close also covers the path where no row was found and the reader was not closed
            ' above.
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' mErrorMsg is prefixed to the exception text. The connection is closed here as well,
            ' because the normal close above is skipped once an exception is thrown.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' PrintData receives "P" from this button, and the design button below passes "D".
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click

        PrintData("P")

    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click

        PrintData("D")

    End Sub

End Class
