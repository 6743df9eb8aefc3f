' Sums outstanding amounts for one contract from reporting views: service charges on card type 2,
' and remaining deposit on card type 1 (daily) or card type 2 (monthly installment). Each function
' rejects a blank contract number and builds a command for the provider chosen by myDatabasetype.
' It then opens the passed connection if closed, runs one SUM query limited to Status 'N', and
' reads the single result. The shared myCmd and mySqldr fields are replaced on every call, so
' calls must not overlap.
Imports MySql.Data.MySqlClient

Partial Module myModule

#Region "คำนวณค่าบริการ"
    ''' <summary>
    ''' Returns the sum of View_service.Total over the contract's card-type-2 rows with Status 'N'.
    ''' It returns 0 for blank input, for no matching rows and on error.
    ''' </summary>
    Public Function CalcServiceCredit(ByVal myConnChk As Object, ByVal ChkContractNo As String) As Decimal
        Try
            ' A blank or whitespace-only contract number returns 0 without touching the database.
            If Trim(ChkContractNo).Length = 0 Then CalcServiceCredit = 0 : Exit Function
            ' Provider index: 0 is OleDb, 1 is SQL Server and 2 is MySQL; the same value picks the
            ' placeholder style in the query below.
            Select Case myDatabasetype
                Case 0 : myCmd = New OleDb.OleDbCommand
                Case 1 : myCmd = New SqlClient.SqlCommand
                Case 2 : myCmd = New MySqlCommand
            End Select

            Dim sql As String
            Dim Total As Decimal
            Total = 0
            With myConnChk
                ' myConnChk is late-bound, so it must expose State and Open; the connection is
                ' left open afterwards for the caller.
                If .State = ConnectionState.Closed Then .Open()
            End With
            ' OleDb binds parameters by position with ?, so the name given to AddWithValue is
            ' ignored there; the other providers match @ContractNo by name.
            sql = "Select Sum(Total) As Totalservice From View_service   " & _
                    "Where ContractNo = " & If(myDatabasetype = 0, "?", "@ContractNo") & " And Status = 'N' " & _
                    " And Cardtype = '2' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql : .Connection = myConnChk
                .Parameters.AddWithValue("@ContractNo", ChkContractNo)
                mySqldr = .ExecuteReader
            End With
            ' SUM always returns one row, and with no matching rows its value is NULL, which
            ' becomes 0; for example, rows of 500 and 300 give 800, and no rows give 0.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                If IsDBNull(mySqldr.Item("Totalservice")) = True Then
                    Total = 0
                Else
                    Total = mySqldr.Item("Totalservice")
                End If
            End If
            mySqldr.Close()
            CalcServiceCredit = Total

        Catch ex As Exception
            ' Errors are shown to the user rather than raised, so callers cannot tell a failure
            ' from a genuine zero total.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                           "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalcServiceCredit = 0
        End Try
    End Function
#End Region

#Region "คำนวณเงินประกัน" '//รายวัน
    ''' <summary>
    ''' Same flow as CalcServiceCredit, but sums Depositremain from View_deposit for card type 1,
    ''' the daily case.
    ''' </summary>
    Public Function CalcDeposit(ByVal myConnChk As Object, ByVal ChkContractNo As String) As Decimal
        Try
            If Trim(ChkContractNo).Length = 0 Then CalcDeposit = 0 : Exit Function
            Select Case myDatabasetype
                Case 0 : myCmd = New OleDb.OleDbCommand
                Case 1 : myCmd = New SqlClient.SqlCommand
                Case 2 : myCmd = New MySqlCommand
            End Select

            Dim sql As String
            Dim Total As Decimal
            Total = 0
            With myConnChk
                If .State = ConnectionState.Closed Then .Open()
            End With
            sql = "Select Sum(Depositremain) As Totaldeposit From View_deposit   " & _
                    "Where ContractNo = " & If(myDatabasetype = 0, "?", "@ContractNo") & " And Status = 'N' " & _
                    " And Cardtype = '1' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql : .Connection = myConnChk
                .Parameters.AddWithValue("@ContractNo", ChkContractNo)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                If IsDBNull(mySqldr.Item("Totaldeposit")) = True Then
                    Total = 0
                Else
                    Total = mySqldr.Item("Totaldeposit")
                End If
            End If
            mySqldr.Close()
            CalcDeposit = Total

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                           "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalcDeposit = 0
        End Try
    End Function
#End Region

#Region "คำนวณเงินประกัน CREDIT" '//ผ่อนเดือน
    ''' <summary>
    ''' Differs from CalcDeposit only in filtering on card type 2, the monthly installment case.
    ''' </summary>
    Public Function CalcDepositCredit(ByVal myConnChk As Object, ByVal ChkContractNo As String) As Decimal
        Try
            If Trim(ChkContractNo).Length = 0 Then CalcDepositCredit = 0 : Exit Function
            Select Case myDatabasetype
                Case 0 : myCmd = New OleDb.OleDbCommand
                Case 1 : myCmd = New SqlClient.SqlCommand
                Case 2 : myCmd = New MySqlCommand
            End Select

            Dim sql As String
            Dim Total As Decimal
            Total = 0
            With myConnChk
                If .State = ConnectionState.Closed Then .Open()
            End With
            sql = "Select Sum(Depositremain) As Totaldeposit From View_deposit   " & _
                    "Where ContractNo = " & If(myDatabasetype = 0, "?", "@ContractNo") & " And Status = 'N'" & _
                    " And Cardtype = '2' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql : .Connection = myConnChk
                .Parameters.AddWithValue("@ContractNo", ChkContractNo)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                If IsDBNull(mySqldr.Item("Totaldeposit")) = True Then
                    Total = 0
                Else
                    Total = mySqldr.Item("Totaldeposit")
                End If
            End If
            mySqldr.Close()
            CalcDepositCredit = Total

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalcDepositCredit = 0
        End Try
    End Function
#End Region

End Module
