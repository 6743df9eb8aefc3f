' Cancels a tax bill. The delete button runs CancelData, which checks the contract and document
' numbers, asks for confirmation and opens a connection for the configured database type. It then
' confirms that the Billtaxhead row exists. Inside one ReadCommitted transaction it clears
' Refdoctax on the related detail rows through RecallData, sets Billstatus to '2' and writes a log
' entry. AddSqlParam builds every parameter on the shared myCmd, so each query clears the
' parameters first and adds them in the same order as their placeholders. The remaining handlers
' load a card or credit contract, choosing the path by ComboCardtype's selected index.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form

    Private Function AddSqlParam(ByVal ParamName As String, ByVal ParamValue As Object) As String
        Dim mParam As Object
        mParam = myCmd.CreateParameter()
        mParam.ParameterName = "@" & ParamName
        mParam.Value = ParamValue
        myCmd.Parameters.Add(mParam)
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@" & ParamName
    End Function

    ''' <summary>
    ''' Every query and update here runs on TrChk, so a failure in the caller rolls these changes
    ''' back too. The reader is fully drained into arrays and closed before any update, because the
    ''' updates reuse the same command and connection.
    ''' </summary>
    Private Sub RecallData(ByVal TrChk As Object, ByVal ChkContractno As String, ByVal ChkRefdoctax As String)
        Dim mFlag As Integer
        Dim mRow As Integer
        Dim mItemA() As Integer
        Dim mPaytypeA() As String
        Dim mItemendA() As String
        Dim mSQL As String
        myCmd.Parameters.Clear()
        mSQL = "Select * From View_billtax Where Contractno=" & AddSqlParam("Contractno", ChkContractno) & " And Docno=" & AddSqlParam("Docno", ChkRefdoctax) & " Order By Paytype "
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = mSQL
            .Connection = myConn
            .Transaction = TrChk
            mySqldr = .ExecuteReader
        End With
        ' The arrays start with 101 slots (0 to 100) and grow together. When the 101st row
        ' arrives, mFlag is 100, which is not below the upper bound of 100, so all three arrays
        ' are resized to an upper bound of 200.
        ReDim mPaytypeA(100)
        ReDim mItemA(100)
        ReDim mItemendA(100)
        mFlag = 0
        mRow = 0
        Do While mySqldr.Read
            If mFlag >= UBound(mPaytypeA) Then
                ReDim Preserve mPaytypeA(UBound(mPaytypeA) * 2)
                ReDim Preserve mItemA(UBound(mPaytypeA))
                ReDim Preserve mItemendA(UBound(mPaytypeA))
            End If
            mPaytypeA(mFlag) = mySqldr.Item("Paytype")
            mItemA(mFlag) = mySqldr.Item("Item")
            mItemendA(mFlag) = mySqldr.Item("Itemend")
            mFlag = mFlag + 1
        Loop

        mySqldr.Close()

        ' Only rows whose Paytype is "01" cause an update; every other paytype is passed over.
        For mRow = 0 To mFlag

            Select Case mPaytypeA(mRow)
                Case "01"
                    ' Index 0 of ComboCardtype targets Arcarddetail; any other index targets
                    ' Arcreditdetail.
                    If ComboCardtype.SelectedIndex = 0 Then
                        myCmd.Parameters.Clear()
                        mSQL = "Update Arcarddetail Set Refdoctax='' "
                        mSQL = mSQL & " Where Contractno=" & AddSqlParam("Contractno", ChkContractno) & " And "
                        ' Between includes both ends, so Item 3 with Itemend 5 clears the rows
                        ' with Items 3, 4 and 5.
                        mSQL = mSQL & "Item Between  " & CStr(mItemA(mRow)) & " And " & mItemendA(mRow) & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Transaction = TrChk
                            .ExecuteNonQuery()
                        End With
                    Else
                        myCmd.Parameters.Clear()
                        mSQL = "Update Arcreditdetail Set Refdoctax='' "
                        mSQL = mSQL & " Where Contractno=" & AddSqlParam("Contractno", ChkContractno) & " And "
                        mSQL = mSQL & "Item Between  " & CStr(mItemA(mRow)) & " And " & mItemendA(mRow) & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Transaction = TrChk
                            .ExecuteNonQuery()
                        End With
                    End If
            End Select
        Next mRow
    End Sub
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        CancelData()
    End Sub
    ''' <summary>
    ''' Returns silently when mCandelete is "N". A fresh connection and command are created on every
    ''' call, matching myDatabasetype: 0 for OleDb, 1 for SqlClient and 2 for MySQL.
    ''' </summary>
    Private Sub CancelData()
        If mCandelete = "N" Then
            Exit Sub
        End If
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
        Dim mSQL As String
        mSQL = ""

        ' The checks run in order (contract number, document number, then the Yes/No prompt), and
        ' any failure returns before any database work starts.
        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg1, _
       "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg2, _
       "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, _
   "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No _
   Then
            Exit Sub
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myCmd.Parameters.Clear()
            mSQL = "Select * From Billtaxhead  Where Docno=" & AddSqlParam("Docno", TxtDocno.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' If the document is missing, the Exit Sub inside the Try still runs the Finally
            ' block, which resets the form title and closes the connection.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, _
           "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            mySqldr.Close()

            ' The transaction begins only after the existence reader is closed. RecallData, the
            ' status update and the log entry all share myTr, so one commit or rollback covers all
            ' three.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            RecallData(myTr, TxtContractno.Text, TxtDocno.Text)
            myCmd.Parameters.Clear()
            mSQL = "Update Billtaxhead  Set Billstatus='2' Where Docno=" & AddSqlParam("Docno", TxtDocno.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myCmd.Parameters.Clear()

            ' The log writer is chosen by database type. It receives the same connection, command
            ' and transaction, so the log row commits or rolls back together with the
            ' cancellation.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            myConn.Close()
            ' The fields are cleared only when myClearText is "Y".
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, _
     "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Any exception thrown by Rollback itself is ignored, so the error message shown above
            ' is the one the user sees.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' This runs on every path: success, not-found and error.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
            myCmd.Parameters.Clear()
        End Try
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCard.Click
        ' The choice made in the seek dialog is read from myFormParameterStrA after the dialog
        ' closes, and a blank value skips ShowCard. Card lookups pass an empty second argument,
        ' while credit lookups pass "Frm_arcredit".
        If ComboCardtype.SelectedIndex = 0 Then
            Dim myfrm As New Frm_seekarcard
            myfrm.Location = New System.Drawing.Point(129, 101)
            myfrm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                ShowCard(myFormParameterStrA, "")
            End If
        Else
            Dim myfrm As New Frm_seekarcredit
            myfrm.Location = New System.Drawing.Point(129, 101)
            myfrm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                ShowCard(myFormParameterStrA, "Frm_arcredit")
            End If
        End If

    End Sub
    Private Sub TxtContractno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtContractno.Leave
        ' Leaving the contract box loads the contract only when the text is not blank, using the
        ' same card or credit split as the seek button.
        If Trim(TxtContractno.Text).Length > 0 Then
            If ComboCardtype.SelectedIndex = 0 Then
                ShowCard(TxtContractno.Text, "")
            Else
                ShowCard(TxtContractno.Text, "Frm_arcredit")
            End If
        End If
    End Sub
End Class
