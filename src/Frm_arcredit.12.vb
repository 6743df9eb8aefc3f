' Handles choosing a reference product for this credit form and the keyboard shortcuts of its two
' grids. The seek button opens one of four search dialogs, chosen by the first character of
' ComboStgroup. After that dialog closes, the shared myFormParameterStrA is passed to
' ShowRefproduct, which looks the code up in the matching table and fills the quantity, amount,
' price and loan fields. ShowRefproduct relies on the shared myConn, myCmd and mySqldr objects and
' builds them for the provider given by myDatabasetype. GridViewCard and GridViewSecure share one
' key map that leads to the form's save, delete, clear, print, payment and close routines.
Partial Public Class Frm_arcredit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The leading character of ComboStgroup selects the dialog: "1" electronic, "2" car, "3"
    ''' property, "4" other. Any other leading character does nothing. Every branch opens its dialog
    ''' modally at the same screen position and disposes it before reading the shared parameter.
    ''' </summary>
    Private Sub BtnSeekRefdoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekRefdoc.Click
        If Mid(ComboStgroup.Text, 1, 1) = "1" Then
            Dim FormS = New Frm_seekelectronic
            FormS.Location = New System.Drawing.Point(129, 101)
            FormS.ShowDialog(Me)
            FormS.Dispose()
            ' A lookup runs only when the shared parameter is not blank after trimming, so an
            ' empty or all-space value leaves the product fields as they were.
            If Trim(myFormParameterStrA).Length > 0 Then
                ShowRefproduct(myFormParameterStrA)
            End If
            TxtRefproduct.Focus()
        ElseIf Mid(ComboStgroup.Text, 1, 1) = "2" Then
            Dim FormS = New Frm_seekcar
            FormS.Location = New System.Drawing.Point(129, 101)
            FormS.ShowDialog(Me)
            FormS.Dispose()
            If Trim(myFormParameterStrA).Length > 0 Then
                ShowRefproduct(myFormParameterStrA)
            End If
            TxtRefproduct.Focus()
        ElseIf Mid(ComboStgroup.Text, 1, 1) = "3" Then
            Dim FormS = New Frm_seekproperty
            FormS.Location = New System.Drawing.Point(129, 101)
            FormS.ShowDialog(Me)
            FormS.Dispose()
            If Trim(myFormParameterStrA).Length > 0 Then
                ShowRefproduct(myFormParameterStrA)
            End If
            TxtRefproduct.Focus()
        ElseIf Mid(ComboStgroup.Text, 1, 1) = "4" Then
            Dim FormS = New Frm_seekother
            FormS.Location = New System.Drawing.Point(129, 101)
            FormS.ShowDialog(Me)
            FormS.Dispose()
            If Trim(myFormParameterStrA).Length > 0 Then
                ShowRefproduct(myFormParameterStrA)
            End If
            TxtRefproduct.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the connection and command for the provider in myDatabasetype (0 OleDb, 1
    ''' SqlClient, 2 MySQL), queries the table that matches the group prefix, and copies the first
    ''' matching row into the form. If myDatabasetype is outside 0 to 2, no new objects are created,
    ''' and the shared ones are used as they stand.
    ''' </summary>
    Private Sub ShowRefproduct(ByVal SeekCode As String)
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
        Dim myDs As DataSet
        Dim StrSeek As String = ""
        Dim drA As OleDb.OleDbDataReader
        Dim drS As SqlClient.SqlDataReader
        Dim drM As MySql.Data.MySqlClient.MySqlDataReader
        ' OleDb binds parameters by position, so it needs the "?" placeholder. The other providers
        ' bind by name. The parameter is always added as "@SeekCode", and that works for both
        ' styles because there is only one parameter.
        Dim SeekParam As String = If(myDatabasetype = 0, "?", "@SeekCode")
        Try
            With myConn
                ' An open connection must be closed before its ConnectionString can be replaced,
                ' or the assignment throws.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' For example, a group text starting with "1" under OleDb runs "Select * From
            ' Electronic Where Electronic_SN=?" with SeekCode bound to the placeholder.
            If Mid(ComboStgroup.Text, 1, 1) = "1" Then          'electronic 
                StrSeek = "Select * From Electronic" _
                & " Where Electronic_SN=" & SeekParam
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = StrSeek
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                ' Only the first row is read. The quantity is forced to 1, and amount, price and
                ' loan all get the same price column, so the loan starts at the full price. When
                ' no row matches, the fields keep their earlier values.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtRefproduct.Text = mySqldr.Item("Electronic_SN")
                    TxtQuan.Value = 1
                    TxtAmount.Value = mySqldr.Item("Electronic_price")
                    TxtPrice.Value = mySqldr.Item("Electronic_price")
                    TxtLoan.Value = mySqldr.Item("Electronic_price")
                End If
                mySqldr.Close()
            ElseIf Mid(ComboStgroup.Text, 1, 1) = "2" Then       'car
                StrSeek = "Select * From Car Where Car_machineno=" & SeekParam
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = StrSeek
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtRefproduct.Text = mySqldr.Item("Car_machineno")
                    TxtQuan.Value = 1
                    ' For cars, the price comes from the Totalprice column, not from a column
                    ' named after the table as in the other three branches.
                    TxtAmount.Value = mySqldr.Item("Totalprice")
                    TxtPrice.Value = mySqldr.Item("Totalprice")
                    TxtLoan.Value = mySqldr.Item("Totalprice")
                End If
                mySqldr.Close()
            ElseIf Mid(ComboStgroup.Text, 1, 1) = "3" Then       ' real estate
                StrSeek = "Select * From Property Where PropertyID=" & SeekParam
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = StrSeek
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtRefproduct.Text = mySqldr.Item("PropertyID")
                    TxtQuan.Value = 1
                    TxtAmount.Value = mySqldr.Item("Property_price")
                    TxtPrice.Value = mySqldr.Item("Property_price")
                    TxtLoan.Value = mySqldr.Item("Property_price")
                End If
                mySqldr.Close()
            ElseIf Mid(ComboStgroup.Text, 1, 1) = "4" Then       'other
                StrSeek = "Select * From Other Where OtherID=" & SeekParam
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = StrSeek
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtRefproduct.Text = mySqldr.Item("OtherID")
                    TxtQuan.Value = 1
                    TxtAmount.Value = mySqldr.Item("Other_price")
                    TxtPrice.Value = mySqldr.Item("Other_price")
                    TxtLoan.Value = mySqldr.Item("Other_price")
                End If
                mySqldr.Close()
            End If
            ' The connection is closed here on success and again in Catch, so a failed query or a
            ' failed field assignment still releases it after the message is shown.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Enter and Down simulate Tab, and Up simulates Shift+Tab, so arrow keys move focus between
    ''' controls instead of between grid rows. The function keys call the form's routines; F5 and F6
    ''' call PrintData with "P" and "D".
    ''' </summary>
    Private Sub GridViewCard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewCard.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F8 Then
            OpenPaymoney()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' F12 sets the caption to whatever SwitchMode returns for the current caption.
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control = True And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim FormS = New Frm_language
                FormS.Location = New System.Drawing.Point(129, 101)
                FormS.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Repeats GridViewCard_KeyDown key for key, so any change to the shortcuts must be made in
    ''' both handlers to keep the two grids consistent.
    ''' </summary>
    Private Sub GridViewSecure_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewSecure.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F8 Then
            OpenPaymoney()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control = True And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim FormS = New Frm_language
                FormS.Location = New System.Drawing.Point(129, 101)
                FormS.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The toolbar button calls the same OpenPaymoney routine that F8 calls in either grid.
    ''' </summary>
    Private Sub ToolStripPaymoney_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPaymoney.Click
        OpenPaymoney()
    End Sub
End Class
