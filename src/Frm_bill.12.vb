' Handles edits in the bill detail grid and runs the checks needed before payment is computed.
' Editing a Paytype cell copies the text after its "=" into the row's Part cell. Edits to Itemend
' or Paymoney rerun the item and tax calculations. The Calmoney button uses one shared connection
' and command to check that the entered reference number has no Billhead record and that the
' contract's card is not in a blocked status, and only then calls CalcPaynow. KeyParameterMarker
' and AddKeyParameter together build the single-key filter each query uses, so it suits the
' selected database provider.
Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    Private Sub GridViewDetail_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewDetail.CellValueChanged
        ' While mChkLoop is False every cell change is ignored; a processed change leaves the flag
        ' True at the end.
        If mChkLoop = False  Then Exit Sub

        If e.Column.Name = "Paytype" AndAlso Me.GridViewDetail.GetFocusedRowCellValue("Paytype") IsNot Nothing AndAlso Not IsDBNull(Me.GridViewDetail.GetFocusedRowCellValue("Paytype")) Then
            Dim i As Integer = 0
            Dim str As String = ""
            ' Scans from the second-to-last character down to the first, so the match kept last is
            ' the leftmost "=" and str gets everything after it; e.g. "03 Part=2" gives "2" and
            ' "a=b=c" gives "b=c". The final character is never checked, and with no "=" str stays
            ' empty.
            For i = Me.GridViewDetail.GetFocusedRowCellValue("Paytype").Length - 1 To 1 Step -1
                If Mid(Me.GridViewDetail.GetFocusedRowCellValue("Paytype"), i, 1) = "=" Then
                    str = Mid(Me.GridViewDetail.GetFocusedRowCellValue("Paytype"), i + 1, Me.GridViewDetail.GetFocusedRowCellValue("Paytype").Length)
                End If
            Next
            '------ ลำดับงวดที่จ่าย----------
            If Mid(Me.GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "01" Then Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), str)
            ' Only Paytype values starting with "01" through "12" write str into Part, so an empty
            ' str clears Part for those codes; any other prefix leaves Part unchanged.
            If Mid(Me.GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "02" Then Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), str)
            If Mid(Me.GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "03" Then Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), str)
            If Mid(Me.GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "04" Then Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), str)
            If Mid(Me.GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "05" Then Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), str)
            If Mid(Me.GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "06" Then Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), str)
            If Mid(Me.GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "07" Then Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), str)
            If Mid(Me.GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "08" Then Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), str)
            If Mid(Me.GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "09" Then Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), str)
            If Mid(Me.GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "10" Then Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), str)
            If Mid(Me.GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "11" Then Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), str)
            If Mid(Me.GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "12" Then Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), str)
            '------ ลำดับงวดที่จ่าย----------
        End If

        ' An Itemend change reruns both the item payment and tax calculations, whereas a Paymoney
        ' change reruns only the tax.
        If e.Column.Name = "Itemend" Then
            CalcPayByItem()
            CalTax()
        End If

        If e.Column.Name = "Paymoney" Then
            CalTax()
        End If

        mChkLoop = True
    End Sub

    Private Sub BtnCalmoney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalmoney.Click
        ' The flag is set before the checks and stays "Y" even when CalcItemmoney stops on a
        ' warning.
        mChkruntemp = "Y"
        CalcItemmoney()
    End Sub
    Private Sub CalcItemmoney()
        Dim Item As String
        Dim ItemStatus As String

        ' Builds a fresh connection and command for the provider chosen by myDatabasetype (0
        ' OleDb, 1 SQL Server, 2 MySQL); any other value reuses whatever myConn and myCmd already
        ' hold.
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

        With myConn
            ' An open connection is closed first because its ConnectionString cannot be changed
            ' while it is open.
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myStrConn
            .Open()
        End With

        mySql = "Select * From Billhead Where RefNo=" & KeyParameterMarker() & " "
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = mySql
            .Connection = myConn
            AddKeyParameter(myCmd, TxtRefNo.Text)
            mySqldr = .ExecuteReader
        End With

        mySqldr.Read()
        ' HasRows reports whether the query returned any row, so an existing Billhead with this
        ' RefNo stops the process with mWarningMsg5 before any card check.
        If mySqldr.HasRows = True Then
            MessageBox.Show(mWarningMsg5, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            mySqldr.Close()
            myConn.Close()
            Exit Sub
        Else
            mySqldr.Close()
        End If

        ' Index 0 reads the status from Arcardhead and any other index reads it from Arcredithead;
        ' both filter by TxtContractno on the same open connection and command.
        If ComboCardtype.SelectedIndex = 0 Then 'บัตรเติมเงินAR
            mySql = "Select * From Arcardhead Where Contractno=" & KeyParameterMarker() & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                AddKeyParameter(myCmd, TxtContractno.Text)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            ' A contract with no card row passes the check, as does any status other than 2, 3, 5
            ' or 7.
            If mySqldr.HasRows = True Then
                Item = mySqldr.Item("Cardstatus")
                If Item = "2" Or Item = "3" Or Item = "5" Or Item = "7" Then 'การ์ดถูกระงับหรือบัตรหาย
                    MessageBox.Show(mWarningMsg4, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
            End If
            mySqldr.Close()
        Else
            mySql = "Select * From Arcredithead Where Contractno=" & KeyParameterMarker() & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                AddKeyParameter(myCmd, TxtContractno.Text)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ItemStatus = mySqldr.Item("Cardstatus")
                If ItemStatus = "2" Or ItemStatus = "3" Or ItemStatus = "5" Or ItemStatus = "7" Then 'การ์ดถูกระงับหรือบัตรหาย
                    MessageBox.Show(mWarningMsg4, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
            End If
            mySqldr.Close()
        End If

        ' CalcPaynow is reached only after both checks pass, with the connection already closed.
        myConn.Close()
        CalcPaynow()

    End Sub

    Private Function KeyParameterMarker() As String
        If myDatabasetype = 0 Then Return "?"
        Return "@Key"
    End Function

    ''' <summary>
    ''' Takes the command as Object so one late-bound routine serves every provider's command type.
    ''' </summary>
    Private Sub AddKeyParameter(ByVal cmd As Object, ByVal value As String)
        Dim param As Object = cmd.CreateParameter()
        param.ParameterName = "@Key"
        param.Value = value
        ' Clearing first is required because myCmd is reused for successive queries; otherwise the
        ' Billhead key would stay as an extra parameter on the card query.
        cmd.Parameters.Clear()
        cmd.Parameters.Add(param)
    End Sub


End Class 'Frm_bill
