' Lets the user pick a referenced item and fills this form's amount fields from it. The seek
' button opens a dialog chosen by the first character of ComboStgroup.Text; the dialog leaves a
' code in myModule.myFormParameterStrA. ShowRefproduct looks that code up in the matching table
' through the shared myConn and myCmd, with SetSeekParameter binding the code. The two grids share
' one set of keyboard shortcuts. Leaving the price, down or payment box reruns CalcFunc with the
' current loan figures.
#Region "Imports"
Imports System.Resources

#End Region

Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only "1" through "4" as the first character of the stock group open a dialog; any other
    ''' value does nothing. Each dialog is shown modally and disposed before its result is read, so
    ''' the shared string is the only way the chosen code comes back.
    ''' </summary>
    Private Sub BtnSeekRefdoc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSeekRefdoc.Click
        If Mid(ComboStgroup.Text, 1, 1) = "1" Then
            Dim FormInstance As New Frm_seekelectronic
            FormInstance.Location = New Point(129, 101)
            FormInstance.ShowDialog(Me)
            FormInstance.Dispose()

            ' Trim means a value made only of spaces counts as no selection, and the fields keep
            ' their values; focus still moves to TxtRefproduct.
            If Trim(myModule.myFormParameterStrA).Length > 0 Then
                ShowRefproduct(myModule.myFormParameterStrA)
            End If
            TxtRefproduct.Focus()
        ElseIf Mid(ComboStgroup.Text, 1, 1) = "2" Then
            Dim FormInstance As New Frm_seekcar
            FormInstance.Location = New Point(129, 101)
            FormInstance.ShowDialog(Me)
            FormInstance.Dispose()

            If Trim(myModule.myFormParameterStrA).Length > 0 Then
                ShowRefproduct(myModule.myFormParameterStrA)
            End If
            TxtRefproduct.Focus()
        ElseIf Mid(ComboStgroup.Text, 1, 1) = "3" Then
            Dim FormInstance As New Frm_seekproperty
            FormInstance.Location = New Point(129, 101)
            FormInstance.ShowDialog(Me)
            FormInstance.Dispose()

            If Trim(myModule.myFormParameterStrA).Length > 0 Then
                ShowRefproduct(myModule.myFormParameterStrA)
            End If
            TxtRefproduct.Focus()
        ElseIf Mid(ComboStgroup.Text, 1, 1) = "4" Then
            Dim FormInstance As New Frm_seekother
            FormInstance.Location = New Point(129, 101)
            FormInstance.ShowDialog(Me)
            FormInstance.Dispose()

            If Trim(myModule.myFormParameterStrA).Length > 0 Then
                ShowRefproduct(myModule.myFormParameterStrA)
            End If
            TxtRefproduct.Focus()
        End If
    End Sub

    Private Sub SetSeekParameter(ByVal SeekCode As String)
        Dim cmd As System.Data.Common.DbCommand = CType(myCmd, System.Data.Common.DbCommand)
        cmd.Parameters.Clear()
        Dim prm As System.Data.Common.DbParameter = cmd.CreateParameter()
        prm.ParameterName = "@SeekCode"
        prm.Value = SeekCode
        cmd.Parameters.Add(prm)
    End Sub

    ''' <summary>
    ''' Builds a new connection and command of the provider chosen by myModule.myDatabasetype: 0
    ''' OleDb, 1 SqlClient, 2 MySql. They are stored in myConn and myCmd, where SetSeekParameter
    ''' reads the command. Any other type value leaves the previous objects in place.
    ''' </summary>
    Private Sub ShowRefproduct(ByVal SeekCode As String)
        Select Case myModule.myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection()
                myCmd = New System.Data.OleDb.OleDbCommand()
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection()
                myCmd = New System.Data.SqlClient.SqlCommand()
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection()
                myCmd = New MySql.Data.MySqlClient.MySqlCommand()
        End Select
        Dim DSProduct As DataSet
        Dim myssql As String = ""
        Dim myParam As String = "@SeekCode"
        ' OleDb uses positional "?" markers, so for type 0 the query becomes "Select * From
        ' Electronic Where Electronic_SN=? ". The parameter name set in SetSeekParameter then does
        ' not matter, because OleDb binds by position.
        If myModule.myDatabasetype = 0 Then myParam = "?"
        Try
            With myConn
                ' The connection string cannot be changed while the connection is open, so an open
                ' connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With

            ' The four branches differ only in table, key column and price column. The key column
            ' fills TxtRefproduct, and the price column fills amount, price and loan, with
            ' quantity set to 1. For example, a row priced 15000 gives amount, price and loan of
            ' 15000.
            If Mid(ComboStgroup.Text, 1, 1) = "1" Then
                myssql = "Select * From Electronic Where Electronic_SN=" & myParam & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myssql
                    .Connection = myConn
                    SetSeekParameter(SeekCode)
                    myModule.mySqldr = .ExecuteReader
                End With

                ' Read comes before HasRows and only the first row is used. When nothing matches,
                ' HasRows is False and the fields are left unchanged.
                myModule.mySqldr.Read()
                If myModule.mySqldr.HasRows = True Then
                    TxtRefproduct.Text = myModule.mySqldr.Item("Electronic_SN")
                    TxtQuan.Value = 1
                    TxtAmount.Value = myModule.mySqldr.Item("Electronic_price")
                    TxtPrice.Value = myModule.mySqldr.Item("Electronic_price")
                    TxtLoan.Value = myModule.mySqldr.Item("Electronic_price")
                End If
                myModule.mySqldr.Close()
            ElseIf Mid(ComboStgroup.Text, 1, 1) = "2" Then
                myssql = "Select * From Car Where Car_machineno=" & myParam & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myssql
                    .Connection = myConn
                    SetSeekParameter(SeekCode)
                    myModule.mySqldr = .ExecuteReader
                End With

                myModule.mySqldr.Read()
                If myModule.mySqldr.HasRows = True Then
                    TxtRefproduct.Text = myModule.mySqldr.Item("Car_machineno")
                    TxtQuan.Value = 1
                    TxtAmount.Value = myModule.mySqldr.Item("Totalprice")
                    TxtPrice.Value = myModule.mySqldr.Item("Totalprice")
                    TxtLoan.Value = myModule.mySqldr.Item("Totalprice")
                End If
                myModule.mySqldr.Close()
            ElseIf Mid(ComboStgroup.Text, 1, 1) = "3" Then
                myssql = "Select * From Property Where PropertyID=" & myParam & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myssql
                    .Connection = myConn
                    SetSeekParameter(SeekCode)
                    myModule.mySqldr = .ExecuteReader
                End With

                myModule.mySqldr.Read()
                If myModule.mySqldr.HasRows = True Then
                    TxtRefproduct.Text = myModule.mySqldr.Item("PropertyID")
                    TxtQuan.Value = 1
                    TxtAmount.Value = myModule.mySqldr.Item("Property_price")
                    TxtPrice.Value = myModule.mySqldr.Item("Property_price")
                    TxtLoan.Value = myModule.mySqldr.Item("Property_price")
                End If
                myModule.mySqldr.Close()
            ElseIf Mid(ComboStgroup.Text, 1, 1) = "4" Then
                myssql = "Select * From Other Where OtherID=" & myParam & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myssql
                    .Connection = myConn
                    SetSeekParameter(SeekCode)
                    myModule.mySqldr = .ExecuteReader
                End With

                myModule.mySqldr.Read()
                If myModule.mySqldr.HasRows = True Then
                    TxtRefproduct.Text = myModule.mySqldr.Item("OtherID")
                    TxtQuan.Value = 1
                    TxtAmount.Value = myModule.mySqldr.Item("Other_price")
                    TxtPrice.Value = myModule.mySqldr.Item("Other_price")
                    TxtLoan.Value = myModule.mySqldr.Item("Other_price")
                End If
                myModule.mySqldr.Close()
            End If
            ' Closing here frees the connection for the next lookup, which builds a new one
            ' anyway.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Enter and Down send Tab, and Up sends Shift+Tab, so focus moves through the form's tab order
    ''' instead of between grid rows. The function keys mirror the form's commands: F2 save, F3
    ''' delete, F4 clear, F5 and F6 call PrintData with "P" and "D", F9 closes, and F12 swaps the
    ''' caption for SwitchMode's result.
    ''' </summary>
    Private Sub GridViewCard_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewCard.KeyDown
        If e.KeyCode = Keys.Enter Then             ' Enter Key
            SendKeys.SendWait("{Tab}")             ' Send Tab
        ElseIf e.KeyCode = Keys.Down Then          ' Down Key
            SendKeys.SendWait("{Tab}")             ' Send Tab
        ElseIf e.KeyCode = Keys.Up Then            ' Up Key
            SendKeys.SendWait("+{Tab}")            ' Send Shift+Tab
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
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then  ' Ctrl+L
            If Not myVersion = "SS" Then
                myFormParameterStrA = Me.Name
                Dim FormInstance As New Frm_language
                FormInstance.Location = New Point(129, 101)
                FormInstance.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same key mapping as GridViewCard_KeyDown; a change to one needs the same change in the
    ''' other.
    ''' </summary>
    Private Sub GridViewSecure_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewSecure.KeyDown
        If e.KeyCode = Keys.Enter Then             ' Enter Key
            SendKeys.SendWait("{Tab}")             ' Send Tab
        ElseIf e.KeyCode = Keys.Down Then          ' Down Key
            SendKeys.SendWait("{Tab}")             ' Send Tab
        ElseIf e.KeyCode = Keys.Up Then            ' Up Key
            SendKeys.SendWait("+{Tab}")            ' Send Shift+Tab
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
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then  ' Ctrl+L
            If Not myVersion = "SS" Then
                myFormParameterStrA = Me.Name
                Dim FormInstance As New Frm_language
                FormInstance.Location = New Point(129, 101)
                FormInstance.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The loan is recomputed before CalcFunc reads it. For example, price 10000 and down 2000 give
    ''' a loan of 8000. CalcFunc receives the first character of the interest, payment and tax type
    ''' combos, along with the loan, rate, payment and tax rate.
    ''' </summary>
    Private Sub TxtPrice_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPrice.Leave
        TxtLoan.Value = TxtPrice.Value - TxtDown.Value

        CalcFunc(Mid(ComboInteresttype.Text, 1, 1), _
                       Mid(ComboPaymenttype.Text, 1, 1), _
                       TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, _
                       Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    ''' <summary>
    ''' Leaving the down box repeats the price-minus-down step, so the loan stays consistent
    ''' whichever of the two boxes changed last.
    ''' </summary>
    Private Sub TxtDown_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDown.Leave
        TxtLoan.Value = TxtPrice.Value - TxtDown.Value

        CalcFunc(Mid(ComboInteresttype.Text, 1, 1), _
                       Mid(ComboPaymenttype.Text, 1, 1), _
                       TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, _
                       Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    ''' <summary>
    ''' The loan is not recomputed here, so CalcFunc uses the TxtLoan value left by the last price
    ''' or down edit, or by the lookup.
    ''' </summary>
    Private Sub TxtPayment_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPayment.Leave
        CalcFunc(Mid(ComboInteresttype.Text, 1, 1), _
                      Mid(ComboPaymenttype.Text, 1, 1), _
                      TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, _
                      Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

End Class
