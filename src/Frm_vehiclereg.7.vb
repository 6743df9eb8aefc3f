' Vehicle registration form code that fills its brand, location, contract and vehicle fields from
' the database, either through a modal search dialog or when the user leaves a code text box. A
' search dialog returns the chosen code through the shared myFormParameterStrA, and the caller
' then passes it to a Show routine. Each Show routine builds a connection and command for the
' provider chosen by myDatabasetype and stores them in the shared fields myConn, myCmd and
' mySqldr. It runs a one-parameter query and copies the first matching row into the form's text
' boxes. The connection is closed on success and in the error path.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class Frm_vehiclereg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the vehicle code and part boxes from the Car_part row whose Car_code equals SeekCode;
    ''' if no row matches, both boxes keep their current text.
    ''' </summary>
    Private Sub ShowVehiclepart(ByVal SeekCode As String)
        Dim I As Integer
        Dim mySqlStr As String
        Dim mySqldr1 As OleDbDataReader
        Dim mySqldr2 As SqlDataReader
        Dim mySqldr3 As MySqlDataReader
        Dim ds As DataSet
        Dim mySqlParam As Object
        ' 0 picks OleDb, 1 picks SqlClient and 2 picks MySql; any other value creates no new
        ' objects and leaves myConn and myCmd as they were.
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
        mySqlStr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb matches parameters by position with "?", while SqlClient and MySql match the
            ' "@SeekCode" name, so one parameter object serves all three providers.
            mySqlStr = "Select * From Car_part Where Car_code=" & If(myDatabasetype = 0, "?", "@SeekCode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Parameters.Clear()
                ' CreateParameter is called through an Object variable with late binding, so the
                ' same code works for every provider's parameter type.
                mySqlParam = .CreateParameter()
                mySqlParam.ParameterName = "@SeekCode"
                ' A Nothing code is sent as an empty string instead of a null parameter value.
                mySqlParam.Value = If(SeekCode, "")
                .Parameters.Add(mySqlParam)
                mySqldr = .ExecuteReader
            End With
            ' Only the first row is read; HasRows is true when the query matched anything, so with
            ' duplicate codes the first row returned wins.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtVehicle_code.Text = mySqldr.Item("Car_code")
                TxtVehicle_part.Text = mySqldr.Item("Car_part")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' Any failure, from opening the connection to reading columns, ends here; the user
            ' sees mErrorMsg followed by the exception text, and the form fields are left
            ' unchanged.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Shows the brand search dialog at a fixed screen position. After it closes, a non-blank code
    ''' left in myFormParameterStrA is looked up, and focus then returns to the brand code box.
    ''' </summary>
    Private Sub BtnSeekVehicle_brandcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekVehicle_brandcode.Click
        Dim FrmSeekcarbrand As Frm_seekcarbrand

        FrmSeekcarbrand = New Frm_seekcarbrand
        FrmSeekcarbrand.Location = New Point(129, 101)
        ' ShowDialog blocks until the search form closes, so myFormParameterStrA is read only
        ' after the dialog has finished setting it.
        FrmSeekcarbrand.ShowDialog(Me)
        FrmSeekcarbrand.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowCar_brand(myFormParameterStrA)
        End If
        TxtVehicle_brandcode.Focus()
    End Sub

    ''' <summary>
    ''' Looks up whatever was typed. The test is on raw length, not on trimmed text, so a box
    ''' holding only spaces still runs a lookup.
    ''' </summary>
    Private Sub TxtVehicle_brandcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtVehicle_brandcode.Leave
        If TxtVehicle_brandcode.Text.Length > 0 Then
            Call ShowCar_brand(TxtVehicle_brandcode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Sets the brand code and brand name boxes from the Car_brand row keyed by Car_brandcode. When
    ''' the user has typed a code, the code box is overwritten with the stored value.
    ''' </summary>
    Private Sub ShowCar_brand(ByVal SeekCode As String)
        Dim I As Integer
        Dim mySqlStr As String
        Dim mySqldr1 As OleDbDataReader
        Dim mySqldr2 As SqlDataReader
        Dim mySqldr3 As MySqlDataReader
        Dim ds As DataSet
        Dim mySqlParam As Object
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
        mySqlStr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mySqlStr = "Select * From Car_brand Where Car_brandcode=" & If(myDatabasetype = 0, "?", "@SeekCode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Parameters.Clear()
                mySqlParam = .CreateParameter()
                mySqlParam.ParameterName = "@SeekCode"
                mySqlParam.Value = If(SeekCode, "")
                .Parameters.Add(mySqlParam)
                mySqldr = .ExecuteReader
            End With


            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtVehicle_brandcode.Text = mySqldr.Item("Car_brandcode")
                TxtVehicle_brand.Text = mySqldr.Item("Car_brand")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub


    ''' <summary>
    ''' The first character of the card type combo picks the search dialog: "1" opens
    ''' Frm_seekarcard, "2" opens Frm_seekarcredit and "3" opens Frm_seekloancard. For example, a
    ''' combo text starting with "2" opens the credit search. Any other first character opens no
    ''' dialog, but focus still moves to the reference box.
    ''' </summary>
    Private Sub BtnSeekArcard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekArcard.Click
        Dim FrmSeekarcard As Frm_seekarcard
        Dim FrmSeekarcredit As Frm_seekarcredit
        Dim FrmSeekloancard As Frm_seekloancard
        If Mid(ComboArcardtype.Text, 1, 1) = "1" Then
            FrmSeekarcard = New Frm_seekarcard
            FrmSeekarcard.Location = New Point(129, 101)
            FrmSeekarcard.ShowDialog(Me)
            FrmSeekarcard.Dispose()
            If Trim(myFormParameterStrA).Length > 0 Then
                Call ShowArcard(myFormParameterStrA)
            End If
        ElseIf Mid(ComboArcardtype.Text, 1, 1) = "2" Then
            FrmSeekarcredit = New Frm_seekarcredit
            FrmSeekarcredit.Location = New Point(129, 101)
            FrmSeekarcredit.ShowDialog(Me)
            FrmSeekarcredit.Dispose()
            If Trim(myFormParameterStrA).Length > 0 Then
                Call ShowArcard(myFormParameterStrA)
            End If

        ElseIf Mid(ComboArcardtype.Text, 1, 1) = "3" Then
            FrmSeekloancard = New Frm_seekloancard
            FrmSeekloancard.Location = New Point(129, 101)
            FrmSeekloancard.ShowDialog(Me)
            FrmSeekloancard.Dispose()
            If Trim(myFormParameterStrA).Length > 0 Then
                Call ShowArcard(myFormParameterStrA)
            End If
        End If
        TxtRefproduct.Focus()
    End Sub
    ''' <summary>
    ''' Puts the matching contract number into TxtRefproduct. The table searched depends on the same
    ''' combo prefix that the search button uses.
    ''' </summary>
    Private Sub ShowArcard(ByVal SeekCode As String)
        Dim I As Integer
        Dim mySqlStr As String
        Dim mySqldr1 As OleDbDataReader
        Dim mySqldr2 As SqlDataReader
        Dim mySqldr3 As MySqlDataReader
        Dim ds As DataSet
        Dim mySqlParam As Object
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
        mySqlStr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The prefix must match the one that chose the dialog, because the returned code is a
            ' Contractno from that table. If the prefix is not 1, 2 or 3, mySqlStr stays empty and
            ' no table is chosen.
            If Mid(ComboArcardtype.Text, 1, 1) = "1" Then
                mySqlStr = "Select * From Arcardhead Where Contractno=" & If(myDatabasetype = 0, "?", "@SeekCode") & " "
            ElseIf Mid(ComboArcardtype.Text, 1, 1) = "2" Then
                mySqlStr = "Select * From Arcredithead Where Contractno=" & If(myDatabasetype = 0, "?", "@SeekCode") & " "
            ElseIf Mid(ComboArcardtype.Text, 1, 1) = "3" Then
                mySqlStr = "Select * From Loancardhead Where Contractno=" & If(myDatabasetype = 0, "?", "@SeekCode") & " "
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Parameters.Clear()
                mySqlParam = .CreateParameter()
                mySqlParam.ParameterName = "@SeekCode"
                mySqlParam.Value = If(SeekCode, "")
                .Parameters.Add(mySqlParam)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Only Contractno is copied; the other columns in the header row are not used
                ' here.
                TxtRefproduct.Text = mySqldr.Item("Contractno")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same dialog-then-lookup pattern as the brand search, but for location codes; focus ends on
    ''' the location code box.
    ''' </summary>
    Private Sub BtnSeekVehicle_locationcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekLocationcode.Click
        Dim FrmSeeklocationcode As Frm_seeklocationcode

        FrmSeeklocationcode = New Frm_seeklocationcode
        FrmSeeklocationcode.Location = New Point(129, 101)
        FrmSeeklocationcode.ShowDialog(Me)
        FrmSeeklocationcode.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowLocationcode(myFormParameterStrA)
        End If
        TxtLocationcode.Focus()
    End Sub

    ''' <summary>
    ''' Runs the location lookup for any typed text that is not empty, so typing a code by hand also
    ''' fills in the description.
    ''' </summary>
    Private Sub TxtVehicle_locationcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLocationcode.Leave
        If TxtLocationcode.Text.Length > 0 Then
            Call ShowLocationcode(TxtLocationcode.Text)
        End If
    End Sub
    ''' <summary>
    ''' Fills the location code and description boxes from the Locationcode table, matching on the
    ''' Locationcode column.
    ''' </summary>
    Private Sub ShowLocationcode(ByVal SeekCode As String)
        Dim I As Integer
        Dim mySqlStr As String
        Dim mySqldr1 As OleDbDataReader
        Dim mySqldr2 As SqlDataReader
        Dim mySqldr3 As MySqlDataReader
        Dim mySqlParam As Object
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
        mySqlStr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mySqlStr = "Select * From Locationcode Where Locationcode=" & If(myDatabasetype = 0, "?", "@SeekCode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Parameters.Clear()
                mySqlParam = .CreateParameter()
                mySqlParam.ParameterName = "@SeekCode"
                mySqlParam.Value = If(SeekCode, "")
                .Parameters.Add(mySqlParam)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The stored code replaces the typed one, so the box shows the value as it is held
                ' in the table.
                TxtLocationcode.Text = mySqldr.Item("Locationcode")
                TxtLocationdes.Text = mySqldr.Item("Locationdes")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Opens the vehicle registration search and passes the chosen value to ShowVehicle, which is
    ''' defined elsewhere in this class. Focus then goes to the machine number box.
    ''' </summary>
    Private Sub BtnSeekvehicle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekvehicle.Click
        Dim FrmSeekvehiclereg As Frm_seekvehiclereg

        FrmSeekvehiclereg = New Frm_seekvehiclereg
        FrmSeekvehiclereg.Location = New Point(129, 101)
        FrmSeekvehiclereg.ShowDialog(Me)
        FrmSeekvehiclereg.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowVehicle(myFormParameterStrA)
        End If
        TxtVehicle_machineno.Focus()
    End Sub


    ''' <summary>
    ''' The machine number typed by hand goes to the same ShowVehicle routine the search button
    ''' uses, so both entry paths behave alike.
    ''' </summary>
    Private Sub TxtVehicle_machineno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtVehicle_machineno.Leave
        If TxtVehicle_machineno.Text.Length > 0 Then
            Call ShowVehicle(TxtVehicle_machineno.Text)
        End If
    End Sub

End Class
