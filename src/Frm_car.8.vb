' Fills the lookup fields of a car record form and handles its keyboard shortcuts. Each code field
' can be filled in two ways. A seek button opens a modal picker and then reads whatever is left in
' myFormParameterStrA, or leaving the text box with text in it passes that text on directly. Both
' routes call a Show method that queries one table by the code and copies the matching row into
' the form's text boxes. The Show methods share the form-wide myConn, myCmd and mySqldr,
' rebuilding the connection and command on each call for the provider chosen by myDatabasetype.
Imports Infragistics.Win
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports Microsoft
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Frm_car
    Inherits System.Windows.Forms.Form

#Region "Gridview"
    ''' <summary>
    ''' Enter and Down both send Tab, so moving down walks forward through the entry controls, and
    ''' Up sends Shift+Tab to step back. Every other key goes through a chain of independent If
    ''' checks, where F2 to F12 run the form's save, delete, clear, print (F5 passes "P", F6 passes
    ''' "D"), close and mode-switch commands.
    ''' </summary>
    Private Sub GridViewCaraccs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewCaraccs.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 Then
                SaveData()
            End If
            If e.KeyCode = Keys.F3 Then
                DeleteData()
            End If
            If e.KeyCode = Keys.F4 Then
                ClearText()
            End If
            If e.KeyCode = Keys.F5 Then
                PrintData("P")
            End If
            If e.KeyCode = Keys.F6 Then
                PrintData("D")
            End If
            If e.KeyCode = Keys.F9 Then
                Me.Close()
            End If
            If e.KeyCode = Keys.F12 Then
                ' SwitchMode receives the current caption and its return value becomes the new
                ' caption, so the form title carries the mode.
                Me.Text = SwitchMode(Me.Text)
            End If
            ' "=" binds tighter than "And", so this reads as e.Control And (e.KeyCode = Keys.L),
            ' meaning Ctrl+L. The form name is stored in myFormParameterStrA before the language
            ' dialog opens, and nothing happens when myVersion is "SS".
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim newForm_Frm_language = New Frm_language
                    newForm_Frm_language.Location = New System.Drawing.Point(129, 101)
                    newForm_Frm_language.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' KeyPreview is off while the grid has focus, so the form's own key handling does not react a
    ''' second time to keys the grid handlers already process; LostFocus turns it back on.
    ''' </summary>
    Private Sub GridView_GotFocus(sender As System.Object, e As System.EventArgs) Handles GridView.GotFocus
        Me.KeyPreview = False

    End Sub

    Private Sub GridView_LostFocus(sender As System.Object, e As System.EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' Same key map as GridViewCaraccs_KeyDown, so both grids respond to the same keys.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 Then
                SaveData()
            End If
            If e.KeyCode = Keys.F3 Then
                DeleteData()
            End If
            If e.KeyCode = Keys.F4 Then
                ClearText()
            End If
            If e.KeyCode = Keys.F5 Then
                PrintData("P")
            End If
            If e.KeyCode = Keys.F6 Then
                PrintData("D")
            End If
            If e.KeyCode = Keys.F9 Then
                Me.Close()
            End If
            If e.KeyCode = Keys.F12 Then
                Me.Text = SwitchMode(Me.Text)
            End If
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim newForm_Frm_language = New Frm_language
                    newForm_Frm_language.Location = New System.Drawing.Point(129, 101)
                    newForm_Frm_language.ShowDialog()
                End If
            End If
        End If
    End Sub

#End Region

#Region "Button Click"
    ''' <summary>
    ''' The lookup runs only when myFormParameterStrA holds more than whitespace after the picker
    ''' closes. For example, "   " counts as no choice. Focus returns to TxtPersonocc either way.
    ''' </summary>
    Private Sub BtnSeekPersonocc_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekPersonocc.Click

        Dim newForm = New Frm_seekarhistory
        newForm.Location = New System.Drawing.Point(129, 101)
        newForm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPersonocc(myFormParameterStrA)
        End If
        TxtPersonocc.Focus()
    End Sub
#End Region
#Region "TextBox"
    ''' <summary>
    ''' No Trim here, unlike the button path, so whitespace-only text is still sent to the query; an
    ''' empty box skips the lookup.
    ''' </summary>
    Private Sub TxtPersonocc_Leave(sender As System.Object, e As System.EventArgs) Handles TxtPersonocc.Leave
        If TxtPersonocc.Text.Length > 0 Then
            ShowPersonocc(TxtPersonocc.Text)
        End If
    End Sub
#End Region
#Region "Function"
    ''' <summary>
    ''' Looks up Arhistory by IDCard and, on a match, writes back the stored IDCard and the Arname
    ''' into the two text boxes.
    ''' </summary>
    Private Sub ShowPersonocc(SeekCode As String)

        ' Values 0, 1 and 2 pick OleDb, SQL Server and MySQL. Any other value keeps the myConn and
        ' myCmd objects from the previous call.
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
        Dim myDataset As DataSet
        Dim mySQL As String = ""
        Dim myOledbdr As OleDbDataReader
        Dim mySqldrsql As SqlDataReader
        Dim mySqldrmysql As MySqlDataReader
        Dim ex As System.Exception
        Dim intRow As Integer

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                ' myStrConn is shared by all three providers, so it must suit whichever provider
                ' myDatabasetype selects.
                .ConnectionString = myStrConn
                .Open()
            End With


            mySQL = "Select * From Arhistory Where IDCard=@SeekCode "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.Clear()
                ' The code is bound as a parameter, not concatenated into the SQL. With only one
                ' parameter, OleDb's binding by position gives the same result as binding by name.
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With

            ' Read moves to the first row, and only that row is used if several match. When
            ' nothing matches, both text boxes keep their current contents, so an unknown typed
            ' code stays as entered beside the previous name.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtPersonocc.Text = mySqldr.Item("IDCard")
                TxtPersonoccname.Text = mySqldr.Item("Arname")
            End If

            mySqldr.Close()
            myConn.Close()

            ' Set only after this lookup succeeds; the other Show methods leave mChkLoop
            ' untouched.
            mChkLoop = True
        Catch ex

            ' Errors are shown with the mErrorMsg prefix and the text boxes stay as they were; the
            ' connection is closed so the next lookup can reopen it.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Button Click"
    ''' <summary>
    ''' Same picker pattern as the person seek: the lookup runs only for a non-blank
    ''' myFormParameterStrA, and focus returns to TxtCar_code.
    ''' </summary>
    Private Sub BtnSeekCar_code_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekCar_code.Click

        Dim newForm = New Frm_seekcarpart
        newForm.Location = New System.Drawing.Point(129, 101)
        newForm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowCarpart(myFormParameterStrA)
        End If
        TxtCar_code.Focus()
    End Sub
#End Region
#Region "TextBox"
    ''' <summary>
    ''' Runs the car part lookup for any non-empty text when focus leaves the box.
    ''' </summary>
    Private Sub TxtCar_code_Leave(sender As System.Object, e As System.EventArgs) Handles TxtCar_code.Leave
        If TxtCar_code.Text.Length > 0 Then
            ShowCarpart(TxtCar_code.Text)
        End If
    End Sub
#End Region
#Region "Function"
    ''' <summary>
    ''' Reads Car_part by Car_code and, on a match, fills the code and part description boxes from
    ''' the first matching row.
    ''' </summary>
    Private Sub ShowCarpart(SeekCode As String)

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
        Dim myDataset As DataSet
        Dim mySQL As String = ""
        Dim myOledbdr As OleDbDataReader
        Dim mySqldrsql As SqlDataReader
        Dim mySqldrmysql As MySqlDataReader
        Dim ex As System.Exception
        Dim intRow As Integer

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            mySQL = "Select * From Car_part Where Car_code=@SeekCode "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            ' With no matching row, TxtCar_code and TxtCar_part keep their current text.
            If mySqldr.HasRows = True Then
                TxtCar_code.Text = mySqldr.Item("Car_code")
                TxtCar_part.Text = mySqldr.Item("Car_part")

            End If

            mySqldr.Close()
            myConn.Close()
        Catch ex

            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Button Click"
    ''' <summary>
    ''' Brand picker, following the same pattern: the lookup runs for a non-blank result, then focus
    ''' returns to TxtCar_brandcode.
    ''' </summary>
    Private Sub BtnSeekCar_brandcode_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekCar_brandcode.Click

        Dim newForm = New Frm_seekcarbrand
        newForm.Location = New System.Drawing.Point(129, 101)
        newForm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowCar_brand(myFormParameterStrA)
        End If
        TxtCar_brandcode.Focus()
    End Sub
#End Region
#Region "TextBox"
    ''' <summary>
    ''' Runs the brand lookup for any non-empty text when focus leaves the box.
    ''' </summary>
    Private Sub TxtCar_brandcode_Leave(sender As System.Object, e As System.EventArgs) Handles TxtCar_brandcode.Leave
        If TxtCar_brandcode.Text.Length > 0 Then
            ShowCar_brand(TxtCar_brandcode.Text)
        End If
    End Sub
#End Region
#Region "Function"
    ''' <summary>
    ''' Reads Car_brand by Car_brandcode and copies the brand code and brand name from the first
    ''' matching row.
    ''' </summary>
    Private Sub ShowCar_brand(SeekCode As String)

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
        Dim myDataset As DataSet
        Dim mySQL As String = ""
        Dim myOledbdr As OleDbDataReader
        Dim mySqldrsql As SqlDataReader
        Dim mySqldrmysql As MySqlDataReader
        Dim ex As System.Exception
        Dim intRow As Integer

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            mySQL = "Select * From Car_brand Where Car_brandcode=@SeekCode "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            ' With no match, both brand boxes keep their current text.
            If mySqldr.HasRows = True Then
                TxtCar_brandcode.Text = mySqldr.Item("Car_brandcode")
                TxtCar_brand.Text = mySqldr.Item("Car_brand")

            End If

            mySqldr.Close()
            myConn.Close()
        Catch ex

            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Button Click"
    ''' <summary>
    ''' The picker depends on the first character of the type combo. For example, "1..." opens
    ''' Frm_seekarcard and "3..." opens Frm_seekloancard. Any other value opens no picker, but focus
    ''' still moves to TxtRefproduct.
    ''' </summary>
    Private Sub BtnSeekArcard_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekArcard.Click

        ' Mid(text, 1, 1) gives an empty string for an empty combo, so neither branch matches.
        If Mid(ComboArcardtype.Text, 1, 1) = "1" Then
            Dim newForm = New Frm_seekarcard
            newForm.Location = New System.Drawing.Point(129, 101)
            newForm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                ShowArcard(myFormParameterStrA)
            End If
        End If

        If Mid(ComboArcardtype.Text, 1, 1) = "3" Then
            Dim newForm = New Frm_seekloancard
            newForm.Location = New System.Drawing.Point(129, 101)
            newForm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                ShowArcard(myFormParameterStrA)
            End If
        End If
        TxtRefproduct.Focus()
    End Sub

#End Region

#Region "Function"
    ''' <summary>
    ''' Looks up a contract number in the head table chosen by the type combo and copies only
    ''' Contractno into TxtRefproduct.
    ''' </summary>
    Private Sub ShowArcard(SeekCode As String)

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
        Dim myDataset As DataSet
        Dim mySQL As String = ""
        Dim myOledbdr As OleDbDataReader
        Dim mySqldrsql As SqlDataReader
        Dim mySqldrmysql As MySqlDataReader
        Dim ex As System.Exception
        Dim intRow As Integer

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The table follows the first character of the type combo. "3" reads Loancardhead, and
            ' every other value reads Arcardhead.
            If Mid(ComboArcardtype.Text, 1, 1) = "3" Then
                mySQL = "Select * From Loancardhead Where Contractno=@SeekCode"
            Else
                mySQL = "Select * From Arcardhead Where Contractno=@SeekCode"
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                ' The same @SeekCode parameter serves whichever head table was chosen above.
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            ' With no match, TxtRefproduct is left unchanged.
            If mySqldr.HasRows = True Then
                TxtRefproduct.Text = mySqldr.Item("Contractno")

            End If

            mySqldr.Close()
            myConn.Close()
        Catch ex

            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            myConn.Close()
        End Try
    End Sub
#End Region
#Region "Button Click"
    ''' <summary>
    ''' Location picker: ShowLocationcode runs for a non-blank myFormParameterStrA, then focus
    ''' returns to TxtCar_locationcode.
    ''' </summary>
    Private Sub BtnSeekCar_locationcode_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekCar_locationcode.Click

        Dim newForm = New Frm_seeklocationcode
        newForm.Location = New System.Drawing.Point(129, 101)
        newForm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowLocationcode(myFormParameterStrA)
        End If
        TxtCar_locationcode.Focus()
    End Sub
#End Region
#Region "TextBox"
    ''' <summary>
    ''' Leaving the box with any text calls ShowLocationcode with that text, the same path the
    ''' button uses.
    ''' </summary>
    Private Sub TxtCar_locationcode_Leave(sender As System.Object, e As System.EventArgs) Handles TxtCar_locationcode.Leave
        If TxtCar_locationcode.Text.Length > 0 Then
            ShowLocationcode(TxtCar_locationcode.Text)
        End If
    End Sub
#End Region
End Class
