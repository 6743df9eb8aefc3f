' Cancels a saved bill and lets the user look up the contract the bill belongs to. CancelData
' checks the form fields, asks for confirmation and builds a connection and command for the
' provider selected by myDatabasetype. Inside one transaction it calls RecallData, sets the bill's
' Billstatus, updates the card or credit head's status and writes a delete log. It then commits.
' The shared fields myConn, myCmd, myTr and mySqldr are reused by every step. The seek button and
' leaving the contract box both call ShowCard, passing "Frm_arcredit" when the card-type combo is
' not on its first entry.
Imports DevExpress.XtraSplashScreen
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

#Region "CancelData"
    Private Function BillCancelParamMark(ByVal mName As String) As String
        If myDatabasetype = 0 Then
            Return "?"
        Else
            Return "@" & mName
        End If
    End Function

    ''' <summary>
    ''' Clears the parameter list before adding, so each statement carries exactly one parameter.
    ''' The name is always "@" plus mName, and OleDb binds by position, so one helper serves all
    ''' three providers. myCmd must already exist when this is called.
    ''' </summary>
    Private Sub SetBillCancelParam(ByVal mName As String, ByVal mValue As String)
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@" & mName
        myParam.Value = mValue
        myCmd.Parameters.Clear()
        myCmd.Parameters.Add(myParam)
    End Sub

    Private Sub CancelData()
        Dim mySql As String

        ' Users without delete rights get no message; the sub simply returns.
        If mCandelete = "N" Then Exit Sub
        If Me.TxtContractno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Me.TxtRefNo.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Every check and the confirmation run before the Try block, so cancelling here leaves the
        ' connection and transaction untouched.
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        '--------------ConnetDB-----------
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

        mySql = ""
        Try
            With myConn
                ' ConnectionString can only be assigned while the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '--------------------RollBack Last Update--------------------------
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '-----------------ReCall Card Detail--------------
            RecallData(myTr, Me.TxtContractno.Text, Me.TxtRefNo.Text)
            '-------------------Update Billhead And Headai----------------------
            mySql = "Update  Billhead Set "
            ' The bill row is matched by RefNo and only its status changes, so the row itself
            ' stays in Billhead.
            mySql = mySql & "Billstatus='2' "
            mySql = mySql & " Where RefNo=" & BillCancelParamMark("RefNo") & " "
            SetBillCancelParam("RefNo", TxtRefNo.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            '-----------------------ดูว่าต่อสัญญาอยู่หรือไม่----------------
            Dim mChk As Integer = 0
            ' Index 0 uses the Arcard tables and any other index uses the Arcredit tables. The two
            ' branches otherwise run the same steps.
            If ComboCardtype.SelectedIndex = 0 Then
                mySql = "Select Count(*) As ChkClose From Arcarddetail Where Contractno=" & BillCancelParamMark("Contractno") & " And Status='N' "
                SetBillCancelParam("Contractno", Me.TxtContractno.Text)
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                With mySqldr
                    ' Count(*) returns one row, so Read normally succeeds. HasRows only guards
                    ' against an empty result, in which case mChk stays 0.
                    .Read()
                    If .HasRows = True Then
                        mChk = .Item("ChkClose")
                    End If
                    .Close()
                End With
                ' If any detail row still has Status 'N', the head's Cardstatus is set to '1'. For
                ' example, 3 such rows give mChk = 3 and the update runs, while 0 rows leave the
                ' head unchanged.
                If mChk > 0 Then
                    mySql = "Update Arcardhead Set Cardstatus='1' Where Contractno=" & BillCancelParamMark("Contractno")
                    SetBillCancelParam("Contractno", Me.TxtContractno.Text)
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
            Else
                mySql = "Select Count(*) As ChkClose From Arcreditdetail Where Contractno=" & BillCancelParamMark("Contractno") & " And Status='N' "
                SetBillCancelParam("Contractno", Me.TxtContractno.Text)
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                With mySqldr
                    .Read()
                    If .HasRows = True Then
                        mChk = .Item("ChkClose")
                    End If
                    .Close()
                End With
                If mChk > 0 Then
                    mySql = "Update Arcredithead Set Cardstatus='1' Where Contractno=" & BillCancelParamMark("Contractno")
                    SetBillCancelParam("Contractno", Me.TxtContractno.Text)
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
            End If
            ' Removes the last Contractno parameter so the log helper starts with an empty
            ' parameter list on the shared command.
            myCmd.Parameters.Clear()
            '---------------Save Log-----------
            Select Case myDatabasetype
                Case 0
                    ' The log is written with action "D" on the same connection, command and
                    ' transaction, so it commits or rolls back together with the cancellation.
                    SaveLogAccess(Me.Text, Me.Name, TxtRefNo.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtRefNo.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtRefNo.Text, "D", "", myConn, myCmd, myTr)
            End Select
            ' Nothing is committed until every step has succeeded. Any exception before this line
            ' jumps to the Catch and rolls back.
            myTr.Commit()
            myConn.Close()
            ' The run flags are reset only after a successful commit.
            If myClearText = "Y" Then Call ClearText()
            mChkrundoc = "N"
            mChkruntemp = "N"
        Catch myException As Exception
            MessageBox.Show(mErrorMsg & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' A failed rollback is swallowed, so the message box above stays the only error
            ' report.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on both success and failure: the title always returns to Add mode, and closing
            ' an already closed connection has no effect.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "BtnSeek_Click"
    ''' <summary>
    ''' The dialog is modal, and its choice is read from myFormParameterStrA after it closes. A
    ''' blank or whitespace-only value means nothing was chosen, and nothing is loaded.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCard.Click
        Dim myFrm As Frm_seekarcard
        Dim myFrm2 As Frm_seekarcredit
        If ComboCardtype.SelectedIndex = 0 Then
            myFrm = New Frm_seekarcard
            myFrm.Location = New System.Drawing.Point(129, 101)
            myFrm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                Call ShowCard(myFormParameterStrA, "")
            End If
        Else
            myFrm2 = New Frm_seekarcredit
            myFrm2.Location = New System.Drawing.Point(129, 101)
            myFrm2.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                ' "Frm_arcredit" tells ShowCard to use the credit lookup, matching the
                ' TxtContractno_Leave handler.
                Call ShowCard(myFormParameterStrA, "Frm_arcredit")
            End If
        End If
    End Sub
#End Region


    ''' <summary>
    ''' myFormParameterStrD is cleared before any lookup. The whitespace check uses a trimmed copy,
    ''' but ShowCard receives the untrimmed text.
    ''' </summary>
    Private Sub TxtContractno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContractno.Leave
        myFormParameterStrD = ""
        If Trim(TxtContractno.Text).Length > 0 Then
            If ComboCardtype.SelectedIndex = 0 Then
                Call ShowCard(TxtContractno.Text, "")
            Else
                Call ShowCard(TxtContractno.Text, "Frm_arcredit")
            End If
        End If
    End Sub

End Class
