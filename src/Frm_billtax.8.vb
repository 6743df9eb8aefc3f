' Works out payments for one bill: the focused detail row's quantity and payment, then the running
' totals and net amount, with CalTax rerun whenever a reduction or the tax type changes.
' CalcItemmoney queries the database before handing over to CalcPaynow, sharing the module-level
' connection, command and reader with AddTextParam. It sets mChkLoop to False on entry, and only
' CalTemp's Finally block sets it back to True. Keyboard shortcuts on the detail grid move between
' cells and call the save, cancel, clear, print and close routines.
Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the focused row from its meter readings: quantity is Itemend minus Item, and each
    ''' per-unit charge is multiplied by that quantity.
    ''' </summary>
    Private Sub CalTemp()
        Dim mStartitem, mEnditem, mItemquan As Decimal
        Dim mLoanpay, mInterrespay, mVatpay As Decimal
        Dim mPaymoney As Decimal
        Try
            If Not IsDBNull(GridViewDetail.GetFocusedRowCellValue("Item")) And Not IsDBNull(GridViewDetail.GetFocusedRowCellValue("Itemend")) Then
                mStartitem = GridViewDetail.GetFocusedRowCellValue("Item")
                mEnditem = GridViewDetail.GetFocusedRowCellValue("Itemend")
                ' Example: Item 100 and Itemend 130 give a quantity of 30.
                mItemquan = mEnditem - mStartitem
            End If
            ' If either reading is DBNull, mItemquan is still its default of 0, so the row's
            ' quantity is overwritten with 0.
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
            If Not IsDBNull(GridViewDetail.GetFocusedRowCellValue("Itemquan")) Then
                mItemquan = GridViewDetail.GetFocusedRowCellValue("Itemquan")
            End If
            If Not IsDBNull(GridViewDetail.GetFocusedRowCellValue("Loan_paymoney")) Then
                mLoanpay = GridViewDetail.GetFocusedRowCellValue("Loan_paymoney") * mItemquan
            End If
            If Not IsDBNull(GridViewDetail.GetFocusedRowCellValue("Interres_paymoney")) Then
                mInterrespay = GridViewDetail.GetFocusedRowCellValue("Interres_paymoney") * mItemquan
            End If
            If Not IsDBNull(GridViewDetail.GetFocusedRowCellValue("Vat_paymoney")) Then
                mVatpay = GridViewDetail.GetFocusedRowCellValue("Vat_paymoney") * mItemquan
            End If
            ' Any charge cell that is DBNull adds zero. With quantity 30 and per-unit charges of
            ' 10, 2 and 0.7, the payment is 300 + 60 + 21 = 381.
            mPaymoney = mLoanpay + mInterrespay + mVatpay
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mPaymoney)
            ' The summary must be refreshed before its value is read, or the total would show the
            ' figure from before this row changed.
            GridViewDetail.UpdateTotalSummary()
            TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue
            ' Net amount is the total pay minus both reductions, the same formula the two Leave
            ' handlers use.
            TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Runs on success and on error, so mChkLoop ends as True either way.
            mChkLoop = True
        End Try
    End Sub

    ''' <summary>
    ''' Leaving a reduction field recomputes the net amount, and then the tax on it.
    ''' </summary>
    Private Sub TxtTotalreduce_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalreduce.Leave
        TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
        CalTax()
    End Sub

    Private Sub TxtReduceclose_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtReduceclose.Leave
        TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
        CalTax()
    End Sub

    ''' <summary>
    ''' Enter and Down both send Tab, and Up sends Shift+Tab, so the arrow keys step through cells
    ''' rather than rows. SendWait blocks until the keystroke has been processed.
    ''' </summary>
    Private Sub GridViewDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDetail.KeyDown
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
                CancelData()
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
            ' The comparison is evaluated before And, so this matches Ctrl+L. The form's Name is
            ' stored in myFormParameterStrA before the language dialog opens.
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim mFrm_language As New Frm_language
                    mFrm_language.Location = New Point(129, 101)
                    mFrm_language.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub ComboTaxtype_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTaxtype.Leave
        CalTax()
    End Sub

    Private Sub BtnCalmoney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalmoney.Click
        CalcItemmoney()
    End Sub

    Private Function AddTextParam(ByVal mName As String, ByVal mValue As String) As String
        Dim mParam As Object = myCmd.CreateParameter()
        mParam.ParameterName = "@" & mName
        mParam.Value = mValue
        myCmd.Parameters.Clear()
        myCmd.Parameters.Add(mParam)
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function

    ''' <summary>
    ''' Recreates the shared connection and command for the configured database type. A type other
    ''' than 0, 1 or 2 keeps the existing objects.
    ''' </summary>
    Private Sub CalcItemmoney()
        Select Case myModule.myDatabasetype
            Case 0
                myModule.myConn = New OleDb.OleDbConnection
                myModule.myCmd = New OleDb.OleDbCommand
            Case 1
                myModule.myConn = New SqlClient.SqlConnection
                myModule.myCmd = New SqlClient.SqlCommand
            Case 2
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
                myModule.myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim SQL As String = ""
        Dim mdsTemp As DataSet
        Dim mReadstatus As String
        ' The early exits below leave mChkLoop as False.
        mChkLoop = False
        Dim mOledbdr01 As OleDb.OleDbDataReader
        Dim mSqldr01 As SqlClient.SqlDataReader
        Dim mMysqldr01 As MySql.Data.MySqlClient.MySqlDataReader
        With myConn
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myStrConn
            .Open()
        End With
        SQL = "Select * From Billtaxhead Where Docno=" & AddTextParam("Docno", TxtDocno.Text) & " "
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = SQL
            .Connection = myConn
            mySqldr = .ExecuteReader
        End With
        ' Read is called before HasRows is checked. A bill already saved under this document
        ' number stops the calculation.
        mySqldr.Read()
        If mySqldr.HasRows = True Then
            MessageBox.Show(mWarningMsg6, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            mySqldr.Close()
            myConn.Close()
            Exit Sub
        Else
            mySqldr.Close()
        End If
        ' Card type index 0 looks the contract up in Arcardhead, and any other index in
        ' Arcredithead.
        If ComboCardtype.SelectedIndex = 0 Then
            SQL = "Select * From Arcardhead Where Contractno=" & AddTextParam("Contractno", TxtContractno.Text) & " "
        Else
            SQL = "Select * From Arcredithead Where Contractno=" & AddTextParam("Contractno", TxtContractno.Text) & " "
        End If
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = SQL
            .Connection = myConn
            mySqldr = .ExecuteReader
        End With
        mySqldr.Read()
        If mySqldr.HasRows = True Then
            mReadstatus = mySqldr.Item("Cardstatus")
            ' A contract in status 2, 3, 5 or 7 is refused. A contract with no row at all passes
            ' this check.
            If mReadstatus = "2" Or mReadstatus = "3" Or mReadstatus = "5" Or mReadstatus = "7" Then
                MessageBox.Show(mWarningMsg4, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
        End If
        mySqldr.Close()
        myConn.Close()
        ' Reached only when both checks pass, with the reader and the connection already closed.
        CalcPaynow()
    End Sub
End Class
