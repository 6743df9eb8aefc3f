' Loads the filter lists of a vehicle-registration report form from the database and turns the
' chosen list text back into codes. Each loader rebuilds the shared myModule connection and
' command for the configured provider, then opens it with myStrConn. It runs one query, fills its
' combo box with "ALL" followed by the rows, closes the reader and connection, and selects the
' first item. The Get functions read a combo's "code = name" text and return the code part.
' Because myConn, myCmd and mySqldr are shared, each loader replaces the objects any earlier call
' left there.
Imports MySql.Data.MySqlClient


Partial Public Class Frm_repvehiclereg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills ComboVehicle_part from Car_part, ordered by Car_code; the refresh pattern is the same
    ''' as SetCar_brand and SetProvince.
    ''' </summary>
    Private Sub SetCar_part()

        Dim rsTmp As String = ""

        ' Chooses the provider classes from myDatabasetype; any value other than 0, 1 or 2 leaves
        ' whatever connection and command objects were already there.
        Select Case myModule.myDatabasetype
            Case 0 '1=Access 2003
                myModule.myConn = New System.Data.OleDb.OleDbConnection
                myModule.myCmd = New System.Data.OleDb.OleDbCommand
            Case 1 '2=MSSQL 2008 R2
                myModule.myConn = New System.Data.SqlClient.SqlConnection
                myModule.myCmd = New System.Data.SqlClient.SqlCommand
            Case 2 '3=MY SQL 5.5
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
                myModule.myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        ' Replaces the connection just created with another of the same provider type, while the
        ' command from the first block is kept.
        Select Case myModule.myDatabasetype
            Case 0 '1=Access 2003
                myModule.myConn = New System.Data.OleDb.OleDbConnection
            Case 1 '2=MSSQL 2008 R2
                myModule.myConn = New System.Data.SqlClient.SqlConnection
            Case 2 '3=MY SQL 5.5
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select


        Dim Myret As Integer
        Dim mySqldr1 As System.Data.OleDb.OleDbDataReader = Nothing
        Dim mySqldr2 As System.Data.SqlClient.SqlDataReader = Nothing
        Dim mySqldr3 As MySql.Data.MySqlClient.MySqlDataReader = Nothing

        Try

            Cursor.Current = Cursors.WaitCursor

            With myModule.myConn
                ' Setting ConnectionString requires a closed connection, so an open one is closed
                ' first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            With myCmd
                .CommandType = CommandType.Text
                rsTmp = " Select * From Car_part Order by Car_code "
                .CommandText = rsTmp
                .Connection = myConn
                ' The reader goes into the shared mySqldr, so one reading loop serves all three
                ' providers.
                mySqldr = .ExecuteReader
            End With
            ComboVehicle_part.Items.Clear()
            ' "ALL" is always item 0, which is why SelectedIndex 0 below picks it and why the
            ' count check is always true.
            ComboVehicle_part.Items.Add("ALL")
            Do While mySqldr.Read
                ' Items take the form "code = name", for example "05 = Door", and GetVehicle_part
                ' relies on this separator.
                ComboVehicle_part.Items.Add(mySqldr("Car_code") & " = " & mySqldr("Car_part"))

            Loop
            mySqldr.Close()
            myConn.Close()

            If ComboVehicle_part.Items.Count > 0 Then ComboVehicle_part.SelectedIndex = 0

        Catch ex As Exception
            ' On failure the combo keeps whatever items were added before the error, and the
            ' connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            ' Restores the cursor whether the load succeeded or failed.
            Cursor.Current = Cursors.Default
        End Try


    End Sub


    ''' <summary>
    ''' Returns the code part of the selected part item, or an empty string when the text has no
    ''' "=", as with "ALL".
    ''' </summary>
    Public Function GetVehicle_part() As String

        Dim i As Integer = 0
        Dim rsTmp As String = ""

        ' Scans from the second-to-last character down to the first, so the last "=" assignment
        ' comes from the leftmost "=". For "05 = A=B" the result is still "05".
        For i = ComboVehicle_part.Text.Length - 1 To 1 Step -1
            If Mid(ComboVehicle_part.Text, i, 1) = "=" Then
                ' Taking i - 2 characters drops the space before "=". In "05 = Door" the "=" is at
                ' position 4, so Mid(text, 1, 2) gives "05".
                rsTmp = Mid(ComboVehicle_part.Text, 1, i - 2)
            End If
        Next i

        Return rsTmp

    End Function

    ''' <summary>
    ''' Reloads the brand list, discarding the current selection.
    ''' </summary>
    Private Sub BtnRefreshvehicle_brand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefreshvehicle_brand.Click

        SetCar_brand()

    End Sub

    ''' <summary>
    ''' Fills ComboVehicle_brand from Car_brand, ordered by Car_brandcode, in the same "code = name"
    ''' form as the part list.
    ''' </summary>
    Private Sub SetCar_brand()

        Dim rsTmp As String = ""

        Select Case myModule.myDatabasetype
            Case 0 '1=Access 2003
                myModule.myConn = New System.Data.OleDb.OleDbConnection
                myModule.myCmd = New System.Data.OleDb.OleDbCommand
            Case 1 '2=MSSQL 2008 R2
                myModule.myConn = New System.Data.SqlClient.SqlConnection
                myModule.myCmd = New System.Data.SqlClient.SqlCommand
            Case 2 '3=MY SQL 5.5
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
                myModule.myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Select Case myModule.myDatabasetype
            Case 0 '1=Access 2003
                myModule.myConn = New System.Data.OleDb.OleDbConnection
            Case 1 '2=MSSQL 2008 R2
                myModule.myConn = New System.Data.SqlClient.SqlConnection
            Case 2 '3=MY SQL 5.5
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select


        Dim Myret As Integer
        Dim mySqldr1 As System.Data.OleDb.OleDbDataReader = Nothing
        Dim mySqldr2 As System.Data.SqlClient.SqlDataReader = Nothing
        Dim mySqldr3 As MySql.Data.MySqlClient.MySqlDataReader = Nothing

        Try

            Cursor.Current = Cursors.WaitCursor

            With myModule.myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            With myCmd
                .CommandType = CommandType.Text
                rsTmp = " Select * From Car_brand Order by Car_brandcode "
                .CommandText = rsTmp
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ComboVehicle_brand.Items.Clear()
            ComboVehicle_brand.Items.Add("ALL")
            Do While mySqldr.Read
                ' The separator here must match the one GetVehicle_brand searches for.
                ComboVehicle_brand.Items.Add(mySqldr("Car_brandcode") & " = " & mySqldr("Car_brand"))
            Loop
            mySqldr.Close()
            myConn.Close()

            If ComboVehicle_brand.Items.Count > 0 Then ComboVehicle_brand.SelectedIndex = 0

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            Cursor.Current = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Uses the same parse as GetVehicle_part: for "12 = Name" it returns "12", and for "ALL" it
    ''' returns an empty string.
    ''' </summary>
    Public Function GetVehicle_brand() As String

        Dim i As Integer = 0
        Dim rsTmp As String = ""

        For i = ComboVehicle_brand.Text.Length - 1 To 1 Step -1
            If Mid(ComboVehicle_brand.Text, i, 1) = "=" Then
                rsTmp = Mid(ComboVehicle_brand.Text, 1, i - 2)
            End If
        Next i

        Return rsTmp

    End Function

    ''' <summary>
    ''' Reloads the province list from existing registrations.
    ''' </summary>
    Private Sub BtnRefreshVehicle_province_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefreshVehicle_province.Click

        SetProvince()

    End Sub


    ''' <summary>
    ''' Fills ComboVehicle_province with the provinces found in vehiclereg, not with a lookup table.
    ''' </summary>
    Private Sub SetProvince()

        Dim rsTmp As String = ""

        Select Case myModule.myDatabasetype
            Case 0 '1=Access 2003
                myModule.myConn = New System.Data.OleDb.OleDbConnection
                myModule.myCmd = New System.Data.OleDb.OleDbCommand
            Case 1 '2=MSSQL 2008 R2
                myModule.myConn = New System.Data.SqlClient.SqlConnection
                myModule.myCmd = New System.Data.SqlClient.SqlCommand
            Case 2 '3=MY SQL 5.5
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
                myModule.myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Select Case myModule.myDatabasetype
            Case 0 '1=Access 2003
                myModule.myConn = New System.Data.OleDb.OleDbConnection
            Case 1 '2=MSSQL 2008 R2
                myModule.myConn = New System.Data.SqlClient.SqlConnection
            Case 2 '3=MY SQL 5.5
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select


        Dim Myret As Integer
        Dim mySqldr1 As System.Data.OleDb.OleDbDataReader = Nothing
        Dim mySqldr2 As System.Data.SqlClient.SqlDataReader = Nothing
        Dim mySqldr3 As MySql.Data.MySqlClient.MySqlDataReader = Nothing

        Try

            Cursor.Current = Cursors.WaitCursor

            With myModule.myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            With myCmd
                .CommandType = CommandType.Text
                ' The condition drops empty provinces, and NULL values also fail the comparison
                ' and are left out.
                rsTmp = " Select Vehicle_province From vehiclereg Where Vehicle_province <> '' "
                ' Grouping yields one row per distinct province, sorted by name.
                rsTmp = rsTmp & " Group by Vehicle_province  Order by Vehicle_province "
                .CommandText = rsTmp
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ComboVehicle_province.Items.Clear()
            ComboVehicle_province.Items.Add("ALL")
            Do While mySqldr.Read
                ' Province items are plain names with no "code = " prefix, so no code-parsing
                ' function applies to them.
                ComboVehicle_province.Items.Add(mySqldr("Vehicle_province"))
            Loop
            mySqldr.Close()
            myConn.Close()

            If ComboVehicle_province.Items.Count > 0 Then ComboVehicle_province.SelectedIndex = 0

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            Cursor.Current = Cursors.Default
        End Try


    End Sub


    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Print and Design both go through PrintData and differ only in the mode letter passed, "P"
    ''' here.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    ''' <summary>
    ''' Passes "D" so PrintData takes its design path instead of printing.
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

End Class
