' Saves a new deposit record for a contract and then checks whether the remaining deposit covers
' at least one instalment, offering to open the billing form if it does. The save button calls
' SaveData, which chooses AddData or EditData from the form's mode and then calls ShowBill with
' the contract number held in mContractno. AddData writes the head row, the nonzero detail and
' reference grid rows, and a log entry in one transaction. Each database method rebuilds the
' shared myConn and myCmd fields for the configured database type on every call. They also share
' the mySqldr reader and the myTr transaction.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraCharts
Partial Public Class Frm_deposit


    ''' <summary>
    ''' Divides the contract's open deposit balance by its instalment amount. When the balance
    ''' covers one or more whole instalments, it asks the user and then opens Frm_bill for the
    ''' contract.
    ''' </summary>
    Private Sub ShowBill(ByVal SeekCode As String)
        Dim tDataset As DataSet
        Dim mSqlstr As String = ""
        Dim mDepositremains As Decimal
        Dim mMonthpayment As Decimal
        Dim mPayment As Decimal

        mChkLoop = False
        ' A fresh connection and command of the provider matching myDatabasetype replace whatever
        ' the shared fields held before, so every later call in this method goes through that
        ' provider.
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.SQLServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mDepositremains = 0
            mPayment = 0
            mSqlstr = ""
            ' Only detail rows with Status 'N' count toward the balance. A Sum query still returns
            ' one row when nothing matches, with a null value, so the IsDBNull check keeps
            ' mDepositremains at 0 in that case.
            mSqlstr = "Select Sum(Depositremain) As Depositremains From Depositdetail  "
            mSqlstr = mSqlstr & " Where Contractno=@Contractno "
            mSqlstr = mSqlstr & " And Status='N' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlstr
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", "" & SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                If Not IsDBNull(mySqldr.Item("Depositremains")) Then
                    mDepositremains = mySqldr.Item("Depositremains")
                End If

            End If
            mySqldr.Close()

            ' Card type "1" reads the instalment from Arcardhead.Payround and any other type reads
            ' Arcredithead.Monthpayment. Both queries filter on the same contract parameter.
            If mCardtype = "1" Then
                mSqlstr = "Select * From Arcardhead  "
                mSqlstr = mSqlstr & " Where Contractno=@Contractno "
            Else
                mSqlstr = "Select * From Arcredithead  "
                mSqlstr = mSqlstr & " Where Contractno=@Contractno "
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlstr
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", "" & SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' If the contract has no head row, mPayment stays 0 and the division below is skipped.
            If mySqldr.HasRows = True Then
                If mCardtype = "1" Then
                    mPayment = mySqldr.Item("Payround")
                Else
                    mPayment = mySqldr.Item("Monthpayment")
                End If
            End If
            mySqldr.Close()

            ' The ratio is a count of instalments covered. For example, 3000 remaining against
            ' 1000 per instalment gives 3, which triggers the prompt, while 500 against 1000 gives
            ' 0.5, which does nothing.
            mMonthpayment = 0
            If mPayment > 0 Then
                mMonthpayment = mDepositremains / mPayment
            End If

            ' Answering No closes the connection and leaves without opening the bill.
            If mMonthpayment >= 1 Then
                If MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    myConn.Close()
                    Exit Sub
                End If
                Dim mBill As New Frm_bill
                mBill.MdiParent = Frm_main
                mBill.Show()
                ' myFormParameterStrD is set to "D" before ShowCard runs. Credit contracts pass
                ' "Frm_arcredit" as the second argument and card contracts pass an empty string.
                myFormParameterStrD = "D"
                If mCardtype = "1" Then
                    mBill.ShowCard(SeekCode, "")
                Else
                    mBill.ShowCard(SeekCode, "Frm_arcredit")
                End If

            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' ShowBill runs after either branch, even when the add or edit left early, using whatever
    ''' mContractno holds at that point. AddData only updates that field after a successful commit.
    ''' </summary>
    Private Sub SaveData()
        ' The save is refused only when the user may neither add nor edit. The separate add right
        ' is checked again inside AddData.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If myModule.ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
        ShowBill(mContractno)
    End Sub
    ''' <summary>
    ''' Inserts the Deposithead row, one Depositdetail row per grid line with a nonzero Deposit, and
    ''' one Depositref row per line with a nonzero Itemcut. The log entry is written in the same
    ''' transaction, so all of them commit or roll back together.
    ''' </summary>
    Private Sub AddData()
        Dim i, j, k As Integer
        Dim tempSqlstr As String
        Dim tDataset As DataSet


        If mCanadd = "N" Then Exit Sub
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.SQLServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        tempSqlstr = ""
        j = 0
        k = 0

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' A contract number that already has a head row is rejected before anything is
            ' written. The Finally block still closes the connection after this early exit.
            tempSqlstr = "Select * From Deposithead  Where Contractno=@Contractno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = tempSqlstr
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            mySqldr.Close()

            ' The empty-number check comes after the duplicate lookup, so an empty number is first
            ' searched for and only then refused.
            If Me.TxtContractno.Text.Length = 0 Then
                MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' The transaction starts only after all checks and the user's confirmation pass, so
            ' the early exits above never leave an open transaction.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            tempSqlstr = "INSERT INTO Deposithead ( Contractno, IDCard, Artitle , Arname, Araddr1, Araddr2, Artel, "
            tempSqlstr = tempSqlstr & " Payround ,Cardtype) "
            tempSqlstr = tempSqlstr & "  VALUES ( "
            tempSqlstr = tempSqlstr & "@Contractno,"
            tempSqlstr = tempSqlstr & "@IDCard,"
            tempSqlstr = tempSqlstr & "@Artitle,"
            tempSqlstr = tempSqlstr & "@Arname,"
            tempSqlstr = tempSqlstr & "@Araddr1,"
            tempSqlstr = tempSqlstr & "@Araddr2,"
            tempSqlstr = tempSqlstr & "@Artel,"
            tempSqlstr = tempSqlstr & "@Payround,"
            tempSqlstr = tempSqlstr & "@Cardtype)"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = tempSqlstr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .Parameters.AddWithValue("@IDCard", TxtIDCard.Text)
                .Parameters.AddWithValue("@Artitle", TxtArtitle.Text)
                .Parameters.AddWithValue("@Arname", TxtArname.Text)
                .Parameters.AddWithValue("@Araddr1", TxtAraddr1.Text)
                .Parameters.AddWithValue("@Araddr2", TxtAraddr2.Text)
                .Parameters.AddWithValue("@Artel", TxtArtel.Text)
                .Parameters.AddWithValue("@Payround", TxtPayround.Value)
                ' Only the first character of the combo text is stored as Cardtype.
                .Parameters.AddWithValue("@Cardtype", Mid(ComboCardtype.Text, 1, 1))
                .ExecuteNonQuery()
            End With
            With GridViewDetail
                ' The loop never indexes rows directly. It starts on the first row, reads the
                ' focused row's cells, and advances with MoveNext, so the row count controls how
                ' many rows are visited. Focus is returned to the first row afterwards.
                GridViewDetail.MoveFirst()
                For i = 0 To .RowCount - 1
                    ' Lines whose Deposit is 0 are skipped and are not saved.
                    If .GetFocusedRowCellValue("Deposit") <> 0 Then
                        tempSqlstr = "INSERT INTO Depositdetail ( Contractno, Item, Days,Part,Deposit,"
                        tempSqlstr = tempSqlstr & " Cutdeposit,Depositremain,Status ) Values (@Contractno,"
                        tempSqlstr = tempSqlstr & "@Item,"
                        tempSqlstr = tempSqlstr & "@Days,"
                        tempSqlstr = tempSqlstr & "@Part,"
                        tempSqlstr = tempSqlstr & "@Deposit,"
                        tempSqlstr = tempSqlstr & "@Cutdeposit,"
                        tempSqlstr = tempSqlstr & "@Depositremain,"
                        tempSqlstr = tempSqlstr & "@Status)"
                        Dim mItem As Object = .GetFocusedRowCellValue("Item")
                        ' Days goes through CheckDate and is sent as a string. Status keeps only
                        ' its first character.
                        Dim mDays As String = "" & CheckDate(.GetFocusedRowCellValue("Days"))
                        Dim mPart As String = "" & .GetFocusedRowCellValue("Part")
                        Dim mDeposit As Object = .GetFocusedRowCellValue("Deposit")
                        Dim mCutdeposit As Object = .GetFocusedRowCellValue("Cutdeposit")
                        Dim mDepositremain As Object = .GetFocusedRowCellValue("Depositremain")
                        Dim mStatus As String = Mid(.GetFocusedRowCellValue("Status"), 1, 1)
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = tempSqlstr
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                            .Parameters.AddWithValue("@Item", mItem)
                            .Parameters.AddWithValue("@Days", mDays)
                            .Parameters.AddWithValue("@Part", mPart)
                            .Parameters.AddWithValue("@Deposit", mDeposit)
                            .Parameters.AddWithValue("@Cutdeposit", mCutdeposit)
                            .Parameters.AddWithValue("@Depositremain", mDepositremain)
                            .Parameters.AddWithValue("@Status", mStatus)
                            .ExecuteNonQuery()
                        End With
                    End If
                    .MoveNext()
                Next
                GridViewDetail.MoveFirst()
            End With
            With GridViewRef
                GridViewRef.MoveFirst()
                For i = 0 To .RowCount - 1
                    ' The reference grid follows the same focus-walking pattern, and lines whose
                    ' Itemcut is 0 are not saved.
                    If .GetFocusedRowCellValue("Itemcut") <> 0 Then
                        tempSqlstr = "INSERT INTO Depositref ( Contractno, Item,RefNo, Itemcut)"
                        tempSqlstr = tempSqlstr & " Values (@Contractno,"
                        tempSqlstr = tempSqlstr & "@Item,"
                        tempSqlstr = tempSqlstr & "@RefNo,"
                        tempSqlstr = tempSqlstr & "@Itemcut)"
                        Dim mItem As Object = .GetFocusedRowCellValue("Item")
                        Dim mRefNo As String = "" & .GetFocusedRowCellValue("RefNo")
                        Dim mItemcut As Object = .GetFocusedRowCellValue("Itemcut")
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = tempSqlstr
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                            .Parameters.AddWithValue("@Item", mItem)
                            .Parameters.AddWithValue("@RefNo", mRefNo)
                            .Parameters.AddWithValue("@Itemcut", mItemcut)
                            .ExecuteNonQuery()
                        End With
                    End If
                    .MoveNext()
                Next
                GridViewRef.MoveFirst()
            End With

            ' These values are remembered only once every insert has succeeded, so the ShowBill
            ' call in SaveData looks up the contract that was just written.
            mContractno = TxtContractno.Text
            mCardtype = ComboCardtype.SelectedIndex + 1
            ' The command's parameters are cleared before it is handed to the logging routine,
            ' which reuses the same connection, command and transaction.
            myCmd.Parameters.Clear()
            Select Case myDatabasetype
                Case DatabaseType.Access
                    SaveLogAccess(Me.Text, Me.Name, TxtContractno.Text, "A", "", myConn, myCmd, myTr)
                Case DatabaseType.SQLServer
                    SaveLogSQLServer(Me.Text, Me.Name, TxtContractno.Text, "A", "", myConn, myCmd, myTr)
                Case DatabaseType.MySQL
                    SaveLogMySQL(Me.Text, Me.Name, TxtContractno.Text, "A", "", myConn, myCmd, myTr)
            End Select

            ' The commit covers the head, detail, reference and log inserts together.
            myTr.Commit()
            myConn.Close()

            ' The form is cleared only when clearing is enabled and the instalment value is at
            ' least the total remaining.
            If myClearText = "Y" Then
                If TxtPayround.Value >= TxtTotalremain.Value Then
                    ClearText()
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Any error from the rollback itself is swallowed, so the user sees only the original
            ' error message.
            Try
                myTr.Rollback()
            Catch
            End Try

        Finally
            ' This runs on every exit path, including the early returns after the duplicate,
            ' empty-number and confirmation checks.
            myConn.Close()
        End Try

    End Sub

End Class
