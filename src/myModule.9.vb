' Computes money figures for one contract from the database: a late fine across a range of
' instalments, the total due by a date, a reduction on remaining interest and tax for the next
' unpaid instalment, and the total of open service charges. Each function first returns 0 for a
' blank contract number, opens the passed connection if it is closed and leaves it open, then
' queries views filtered by contract number. CalcReduceclose works on OLE DB alone. The other
' functions pick command and adapter classes from myDatabasetype and keep them in myCmd, mySqldr
' and myAdapter rather than in locals. Any error is shown in a message box and the result becomes
' 0.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Imports DevExpress.XtraEditors.Repository

Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Runtime.InteropServices
Partial Module myModule

    '------------- คำนวณ ค่าปรับ  ตามรายการประกัน -----------------------------------
    Public Function CalcFineByItemCredit(ByVal myConnChk As Object, ByVal ChkContractNo As String, _
                                        ByVal Chkdate As Date, ByVal ChkBeginItem As Decimal, _
                                        ByVal ChkEndItem As Decimal, ByVal Chkstatus As String) As Decimal
        ' หาค่าปรับ
        '@ ค่าปรับ จะคิด 4 แบบ
        '@ 1. ยอด $ * % ทวีคูณจำนวน งวด
        '@ 2. $ + ทวีคูณ จำนวน งวด
        '@ 3. $ * จำนวน งวด * ค่าปรับ / 100
        '@ 4. ยอด $ * จำนวน งวด / 100
        Try
            ' A zero bound, a reversed range (begin 3, end 1) or a blank contract number each give
            ' 0 before the database is touched.
            If ChkBeginItem = 0 Then
                CalcFineByItemCredit = 0

                Exit Function
            End If

            If ChkEndItem = 0 Then
                CalcFineByItemCredit = 0

                Exit Function
            End If

            If ChkEndItem < ChkBeginItem Then
                CalcFineByItemCredit = 0

                Exit Function
            End If

            If Trim(ChkContractNo).Length = 0 Then
                CalcFineByItemCredit = 0

                Exit Function
            End If

            ' The command class follows myDatabasetype: 0 is OLE DB, 1 is the SQL Server client, 2
            ' is MySQL, the same numbering used by the other multi-provider functions here.
            Select Case myDatabasetype
                Case 0
                    myCmd = New OleDbCommand
                Case 1
                    myCmd = New SqlClient.SqlCommand
                Case 2
                    myCmd = New MySql.Data.MySqlClient.MySqlCommand
            End Select

            Dim Finetype1 As Decimal = 0
            Dim Finetype2 As Decimal = 0
            Dim Finetype3 As Decimal = 0
            ' หา ลักษณะการคำนวณค่าปรัก และ ค่าปรับ 

            With myConnChk
                ' myConnChk is late-bound, so any connection object with State and Open works; it
                ' is opened here if closed and this function never closes it.
                If .state = ConnectionState.Closed Then .open()
            End With

            Dim CmdSql As String
            '== Select Fine ==========================================
            CmdSql = "Select * From Fineformula  "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = CmdSql
                .Connection = myConnChk
                mySqldr = .executereader
            End With

            Try
                ' Only the first Fineformula row is read. With no rows the three rates stay 0, so
                ' types 1, 2 and 3 yield nothing, while type 4, which uses no rate, still counts.
                mySqldr.Read()

                If (mySqldr.HasRows = True) Then
                    Finetype1 = mySqldr.Item("Finetype1")
                    Finetype2 = mySqldr.Item("Finetype2")
                    Finetype3 = mySqldr.Item("Finetype3")
                End If
            Finally
                ' The reader is closed even on failure so the same connection can run the next
                ' query.
                mySqldr.Close()
            End Try

            '==================================================================
            Dim myParam As String = "@ContractNo"
            ' OLE DB takes the positional ? marker while the other providers take the named one;
            ' the value is still added under the name @ContractNo, and OLE DB binds it by
            ' position.
            If myDatabasetype = 0 Then myParam = "?"

            ' With status N only unpaid rows in the item range are read; otherwise every row in
            ' the range is. Rows come in Dateline order, which fixes the order of the type 1
            ' running total.
            If Chkstatus = "N" Then
                CmdSql = "Select * From View_arcredit   Where ContractNo = " & myParam & " And  " & _
                                 "Item Between " & ChkBeginItem & " And " & ChkEndItem & " And Status = 'N' Order By Dateline "
            Else
                CmdSql = "Select * From View_arcredit   Where ContractNo = " & myParam & " And  " & _
                               "Item Between " & ChkBeginItem & " And " & ChkEndItem & " Order By Dateline "
            End If

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(CmdSql, myConnChk)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(CmdSql, myConnChk)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(CmdSql, myConnChk)
            End Select
            ' The contract number goes in as a parameter, while the item bounds are written into
            ' the SQL text as numbers.
            myAdapter.SelectCommand.Parameters.AddWithValue("@ContractNo", ChkContractNo)

            Dim myDataset As New DataSet
            ' View_card is only the name of the local table inside the dataset.
            myAdapter.Fill(myDataset, "View_card")
            Dim myDatatable As DataTable = myDataset.Tables("View_card")
            Dim myDatarow As DataRow
            Dim I As Integer

            Dim mypaymoney As Decimal = 0
            Dim myfine As Decimal = 0
            Dim myFinetype As String
            Dim mypaymoneys As Decimal = 0
            Dim myFines As Decimal = 0
            Dim myDateline As Date
            Dim myday As Integer
            ' myinum counts every row read, overdue or not, so it is the row's position (1, 2,
            ' 3...) and is the multiplier for types 2 to 4.
            Dim myinum As Integer = 0

            For I = 0 To myDatatable.Rows.Count - 1
                myinum = myinum + 1
                myDatarow = myDatatable.Rows(I)

                mypaymoney = myDatatable.Rows(I)("Paymoney")
                myFinetype = myDatatable.Rows(I)("Finetype")
                myDateline = myDatatable.Rows(I)("Dateline")
                ' Days late, less myDayadj: a Dateline nine days before Chkdate with myDayadj 3
                ' gives 6. Only rows with more than 0 days add a fine, so myDayadj works as days
                ' of grace.
                myday = DateDiff("d", myDateline, Chkdate) - myDayadj

                If myday > 0 Then
                    ' Type 1 compounds on the fine so far: with rate 2 and two overdue rows of
                    ' 1000, row 1 gives 20, row 2 gives (1000 + 20) * 2 / 100 = 20.4, and the
                    ' running total becomes 40.4.
                    If myFinetype = "1" Then
                        myfine = ((mypaymoney + mypaymoneys) * Finetype1) / 100
                        myFines = myfine + mypaymoneys
                        mypaymoneys = myfine + mypaymoneys
                    End If

                    ' Type 2 is a flat amount times position: rate 50 on the third row gives 150.
                    If myFinetype = "2" Then   '=== พิจารณา Item 
                        myFines = Finetype2 * myinum
                    End If

                    ' Type 3 with rate 2 on the third row of 1000 gives 1000 * 3 * 2 / 100 = 60.
                    If myFinetype = "3" Then
                        myFines = ((mypaymoney * myinum) * Finetype3) / 100
                    End If

                    ' Type 4 on the third row of 1000 gives 1000 * 3 / 100 = 30.
                    If myFinetype = "4" Then
                        myFines = (mypaymoney * myinum) / 100
                    End If

                End If

            Next
            ' Types 2 to 4 overwrite myFines on each overdue row, so their result comes from the
            ' last overdue row in Dateline order, while type 1 carries its running total. With no
            ' overdue row the result is 0.
            CalcFineByItemCredit = myFines

        Catch ex As Exception
            ' Any failure shows its reason and returns 0, so callers see the same value as for no
            ' fine.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalcFineByItemCredit = 0
        End Try
    End Function


    '------------- คำนวณ เงินที่ถึงกำหนดชำระ  -----------------------------------
    Public Function CalcPaymoneyCredit(ByVal myConnChk As Object, ByVal ChkContractNo As String, ByVal Chkdate As Date, _
                            ByVal Chkstatus As String) As Decimal
        ' เงินที่ ถึงกำหนด ณ วันที่ ที่กำหนด
        Try
            If Trim(ChkContractNo).Length = 0 Then
                CalcPaymoneyCredit = 0

                Exit Function
            End If

            Select Case myDatabasetype
                Case 0
                    myCmd = New OleDbCommand
                Case 1
                    myCmd = New SqlClient.SqlCommand
                Case 2
                    myCmd = New MySql.Data.MySqlClient.MySqlCommand
            End Select

            Dim myCmdSql As String
            Dim myPayamountDue As Decimal = 0

            With myConnChk
                If .state = ConnectionState.Closed Then .open()
            End With

            Dim myParam As String = "@ContractNo"
            If myDatabasetype = 0 Then myParam = "?"

            ' Status N sums unpaid instalments due on or before Chkdate; any other status sums
            ' those due by then whose Refdoctax is empty or null.
            If Chkstatus = "N" Then
                myCmdSql = "Select Sum(Paymoney) As Paymoneys From View_arcredit   Where ContractNo = " & myParam & " "
                ' The text returned by SeekDate is placed directly into the SQL as the date bound.
                myCmdSql = myCmdSql & " And  Dateline <=  " & SeekDate(Chkdate) & " And Status='N' "
            Else
                myCmdSql = "Select Sum(Paymoney) As Paymoneys From View_arcredit   Where ContractNo = " & myParam & " "
                myCmdSql = myCmdSql & " And  Dateline <=  " & SeekDate(Chkdate) & " And  (Refdoctax ='' or  Refdoctax IS NULL) "
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myCmdSql
                .Connection = myConnChk
                .Parameters.AddWithValue("@ContractNo", ChkContractNo)
                mySqldr = .executereader
            End With

            mySqldr.Read()

            If mySqldr.HasRows = True Then
                ' SUM always returns one row, but it is NULL when nothing matches, so that case
                ' becomes 0.
                If IsDBNull(mySqldr.Item("Paymoneys")) = False Then
                    myPayamountDue = mySqldr.Item("Paymoneys")
                Else
                    myPayamountDue = 0
                End If
            End If

            mySqldr.Close()
            CalcPaymoneyCredit = myPayamountDue

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalcPaymoneyCredit = 0
        End Try

    End Function

    ''' <summary>
    ''' Reduction for closing a contract early: finds the lowest-numbered unpaid instalment, reads
    ''' its percentages from Reduce and applies them to that instalment's remaining interest and
    ''' tax. An empty ChkFrm reads View_arcard, anything else reads View_arcredit.
    ''' </summary>
    Function CalcReduceclose(ByVal myConnChk As OleDbConnection, _
                        ByVal ChkContractNo As String, ByVal ChkFrm As String) As Decimal

        ' A local command and reader are used here instead of myCmd and mySqldr, which ties this
        ' function to an OLE DB connection.
        Dim myCmd As OleDbCommand
        Dim mySqldr As OleDbDataReader
        Dim CmdSql As String
        Dim myItem As Decimal = 0
        Dim myinterres As Decimal = 0
        Dim mycredits As Decimal = 0
        Dim myTax As Decimal = 0
        Dim mySum As Decimal
        ' Both stay 0 when the instalment row is not found, which makes the result 0.
        Dim myinterres_remain, myTax_remain As Decimal
        Dim mypercents As Decimal = 0
        Dim myVats As Decimal = 0

        Try

            If Trim(ChkContractNo).Length = 0 Then
                CalcReduceclose = 0

                Exit Function
            End If

            myCmd = New OleDbCommand

            With myConnChk
                If .State = ConnectionState.Closed Then .Open()
            End With

            If ChkFrm = "" Then
                CmdSql = "Select * From View_arcard Where ContractNo = ? And Status = 'N' Order By Item"
            Else
                CmdSql = "Select * From View_arcredit Where ContractNo = ? And Status = 'N' Order By Item"
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = CmdSql
                .Connection = myConnChk
                .Parameters.Clear()
                .Parameters.AddWithValue("@ContractNo", ChkContractNo)
                mySqldr = .ExecuteReader
            End With

            ' Rows are ordered by Item, so the first one is the next unpaid instalment; with none,
            ' myItem stays 0 and Reduce is looked up for Item 0.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                myItem = mySqldr.Item("Item")
            End If

            mySqldr.Close()

            ' Reduce is looked up by instalment number. Interres and Vat are both used as
            ' percentages in the final step, and a missing row or null value counts as 0.
            CmdSql = "Select * From Reduce Where Item=" & myItem & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = CmdSql
                .Connection = myConnChk
                .Parameters.Clear()
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                If IsDBNull(mySqldr.Item("Interres")) = True Then
                    mypercents = 0
                Else
                    mypercents = mySqldr.Item("Interres")
                End If
                If IsDBNull(mySqldr.Item("Vat")) = True Then
                    myVats = 0
                Else
                    myVats = mySqldr.Item("Vat")
                End If

            End If
            mySqldr.Close()

            If ChkFrm = "" Then
                CmdSql = "Select * From View_arcard Where ContractNo = ? And Item=" & myItem & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = CmdSql
                    .Connection = myConnChk
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@ContractNo", ChkContractNo)
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()

                If mySqldr.HasRows = True Then
                    ' View_arcard names these columns Interres_remain and Tax_remain, while
                    ' View_arcredit uses Interresremain and Taxremain.
                    myinterres_remain = mySqldr.Item("Interres_remain")
                    myTax_remain = mySqldr.Item("Tax_remain")
                End If
                mySqldr.Close()

            Else

                CmdSql = "Select * From View_arcredit Where ContractNo = ? And Item=" & myItem & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = CmdSql
                    .Connection = myConnChk
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@ContractNo", ChkContractNo)
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()

                If mySqldr.HasRows = True Then
                    myinterres_remain = mySqldr.Item("Interresremain")
                    myTax_remain = mySqldr.Item("Taxremain")
                End If
                mySqldr.Close()

            End If

            ' Each part is rounded to 2 decimals before adding: remaining interest 1500 at 50
            ' gives 750.00, remaining tax 105 at 100 gives 105.00, so the result is 855.00.
            myinterres = Math.Round((myinterres_remain * mypercents) / 100, 2)
            myTax = Math.Round((myTax_remain * myVats) / 100, 2)

            mySum = myinterres + myTax

            CalcReduceclose = mySum

        Catch ex As Exception
            ' A read can fail while the reader is open, so it is closed before the message is
            ' shown to free the connection for later commands.
            If mySqldr IsNot Nothing AndAlso Not mySqldr.IsClosed Then mySqldr.Close()
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalcReduceclose = 0
        End Try
    End Function

    ''' <summary>
    ''' Sums Total over the contract's service rows with Status N and Cardtype 1; no matching rows
    ''' or a NULL sum give 0.
    ''' </summary>
    Public Function CalcService(ByVal myConnChk As Object, ByVal ChkContractNo As String) As Decimal
        Try
            If Trim(ChkContractNo).Length = 0 Then
                CalcService = 0

                Exit Function
            End If

            Select Case myDatabasetype
                Case 0
                    myCmd = New OleDbCommand
                Case 1
                    myCmd = New SqlClient.SqlCommand
                Case 2
                    myCmd = New MySql.Data.MySqlClient.MySqlCommand
            End Select

            Dim myCmdSql As String
            Dim TotalService As Decimal = 0

            With myConnChk
                If .state = ConnectionState.Closed Then .open()
            End With

            Dim myParam As String = "@ContractNo"
            If myDatabasetype = 0 Then myParam = "?"

            myCmdSql = "Select Sum(Total) As Totalservice From View_service   Where ContractNo = " & myParam & " And Status = 'N' " & _
                    " And Cardtype = '1' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myCmdSql
                .Connection = myConnChk
                .Parameters.AddWithValue("@ContractNo", ChkContractNo)
                ' Placeholder and parameter follow the same provider rule as in
                ' CalcPaymoneyCredit.
                mySqldr = .executereader
            End With

            mySqldr.Read()

            If mySqldr.HasRows = True Then
                If IsDBNull(mySqldr.Item("Totalservice")) = True Then
                    TotalService = 0
                Else
                    TotalService = mySqldr.Item("Totalservice")
                End If
            End If

            mySqldr.Close()

            CalcService = TotalService

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalcService = 0
        End Try
    End Function

End Module
