' Computes a contract's late-payment fine from the rates in the first Fineformula row and the
' contract's installment rows, on one of three database providers chosen by the shared
' myDatabasetype. Each function opens the passed connection if it is closed and reads the rates
' through the shared myCmd and mySqldr. It then fills a DataSet through the shared myAdapter and
' walks the rows in Dateline order, building the fine. CalcFineCredit takes rows from
' View_arcredit due on or before a check date, and CalcFineByItem takes an item range from
' View_arcard. Any exception shows a message box and returns zero.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Management
Imports System.Security.Cryptography
Imports Microsoft.Win32

Partial Module myModule

    '###############################################
    ' คำนวณค่าปรับ ทั้งสิ้น
    Public Function CalcFineCredit(ByVal myConnChk As Object, ByVal ChkContractNo As String, ByVal Chkdate As Date) As Decimal

        Dim myDataset As DataSet
        Dim myCredittable As DataTable
        Dim myDatarow As DataRow
        Dim sqlstr As String
        Dim myI As Integer
        Dim myXDate As Date
        Dim myDiffDate As Integer

        Dim myFineamount As Decimal
        Dim myTotalfine As Decimal
        Dim CountTimes As Integer
        Dim myCalcCost As Decimal
        Dim mySumfine As Decimal
        Dim myFinetype As String
        Dim myfinetype1 As Decimal, myfinetype2 As Decimal, myfinetype3 As Decimal
        Dim mList As Integer
        Dim myContractParam As String

        Try
            '### เช็คเลขที่สัญญา
            If Len(Trim(ChkContractNo)) = 0 Then
                CalcFineCredit = Decimal.Zero
                Exit Try
            End If


            ' The command type must match the provider of myConnChk, because that connection is
            ' assigned to it below.
            Select Case myDatabasetype
                Case 0 : myCmd = New OleDbCommand
                Case 1 : myCmd = New SqlCommand
                Case 2 : myCmd = New MySqlCommand
            End Select

            myfinetype1 = 0
            myfinetype2 = 0
            myfinetype3 = 0

            ' myConnChk is typed Object, so State and Open are late-bound; this function opens the
            ' connection when needed but never closes it.
            With myConnChk
                If .State = ConnectionState.Closed Then
                    .Open()
                End If
            End With

            sqlstr = "Select * From Fineformula  "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConnChk
                mySqldr = .ExecuteReader()
            End With

            With mySqldr
                Try
                    ' Read runs before HasRows, and only the first Fineformula row is used; if the
                    ' table is empty all three rates stay 0, so fine types 1, 2 and 3 yield zero.
                    .Read()
                    If .HasRows = True Then
                        myfinetype1 = .Item("Finetype1")
                        myfinetype2 = .Item("Finetype2")
                        myfinetype3 = .Item("Finetype3")
                    End If
                Finally
                    ' The reader is closed in Finally so the same connection is free for the
                    ' adapter query that follows, even when reading a rate column throws.
                    .Close()
                End Try
            End With

            ' OleDb binds "?" placeholders by position and ignores the "@ContractNo" name given to
            ' AddWithValue, while SqlClient and MySql match it by name.
            If myDatabasetype = 0 Then
                myContractParam = "?"
            Else
                myContractParam = "@ContractNo"
            End If

            ' Only the contract number is parameterized; the check date goes through SeekDate and
            ' is concatenated into the text, and Order By Dateline fixes the row order that
            ' CountTimes and the running sum depend on.
            sqlstr = "Select * From View_arcredit " & _
                     " Where ContractNo = " & myContractParam & _
                     " And  Dateline <=  " & SeekDate(Chkdate) & _
                     " And Status = 'N'" & _
                      " Order By Dateline "


            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter : myAdapter.SelectCommand = New OleDbCommand(sqlstr, myConnChk)
                Case 1 : myAdapter = New SqlDataAdapter : myAdapter.SelectCommand = New SqlCommand(sqlstr, myConnChk)
                Case 2 : myAdapter = New MySqlDataAdapter : myAdapter.SelectCommand = New MySqlCommand(sqlstr, myConnChk)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@ContractNo", ChkContractNo)

            myDataset = New DataSet
            myAdapter.Fill(myDataset, "View_card")
            myCredittable = myDataset.Tables("View_card")

            myFineamount = 0
            myCalcCost = 0
            mySumfine = 0
            myTotalfine = 0
            CountTimes = 0
            ' CountTimes counts every row, including rows not yet overdue, so it is the row's
            ' 1-based position. Type 1 adds to mySumfine, but types 2–4 overwrite myTotalfine, so
            ' the last overdue row decides the result.
            For myI = 0 To myCredittable.Rows.Count - 1
                CountTimes = CountTimes + 1
                myDatarow = myCredittable.Rows(myI)
                myFineamount = myCredittable.Rows(myI).Item("Paymoney")
                ' A DBNull in Paymoney, Finetype or Dateline makes these conversions throw, which
                ' ends in the Catch with a zero result.
                myFinetype = myCredittable.Rows(myI).Item("Finetype")
                myXDate = myCredittable.Rows(myI).Item("Dateline")
                ' Overdue days are the days from the due date to Chkdate minus the shared grace
                ' value myDayadj; for example, 10 days late with myDayadj 3 gives 7, which counts
                ' as overdue, while 3 days late gives 0, which does not.
                myDiffDate = DateDiff("d", myXDate, Chkdate) - myDayadj
                If myDiffDate > 0 Then
                    If myFinetype = "1" Then
                        ' Type 1 compounds: with rate 2 and two overdue rows of 1000, the first
                        ' gives 20 (sum 20) and the second gives (1000+20)*2/100 = 20.4, so the
                        ' total is 40.4.
                        myCalcCost = ((myFineamount + mySumfine) * myfinetype1) / 100
                        myTotalfine = myCalcCost + mySumfine
                        mySumfine = myCalcCost + mySumfine
                    End If
                    If myFinetype = "2" Then
                        ' Type 2 is a flat rate times the row position; with rate 50 on the third
                        ' row the total is 150.
                        myTotalfine = myfinetype2 * CountTimes
                    End If
                    If myFinetype = "3" Then
                        ' Type 3 is Paymoney times position times rate percent; 1000 on the second
                        ' row at rate 5 gives 100.
                        myTotalfine = ((myFineamount * CountTimes) * (myfinetype3)) / 100
                    End If
                    If myFinetype = "4" Then
                        ' Type 4 uses a fixed 1 percent of Paymoney times position and does not
                        ' read any Fineformula rate.
                        myTotalfine = ((myFineamount * CountTimes)) / 100
                    End If
                End If
            Next
            CalcFineCredit = myTotalfine
        Catch ex As Exception
            ' Errors are reported to the user here and are not rethrown, so callers cannot tell a
            ' failure from a real zero fine.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            CalcFineCredit = Decimal.Zero
        End Try
    End Function


    ''' <summary>
    ''' Works the same as CalcFineCredit but selects installments by item number instead of by due
    ''' date. Overdue status is still judged against Chkdate.
    ''' </summary>
    Public Function CalcFineByItem(ByVal myConnChk As Object, ByVal ChkContractNo As String, ByVal Chkdate As Date, ByVal ChkBeginItem As Decimal, ByVal ChkEndItem As Decimal, ByVal Chkstatus As String) As Decimal

        Dim myDataset As DataSet
        Dim myCredittable As DataTable
        Dim myDatarow As DataRow
        Dim sqlstr As String
        Dim myI As Integer
        Dim myXDate As Date
        Dim myDiffDate As Integer

        Dim myFineamount As Decimal
        Dim myTotalfine As Decimal
        Dim CountTimes As Integer
        Dim myCalcCost As Decimal
        Dim mySumfine As Decimal
        Dim myFinetype As String
        Dim myfinetype1 As Decimal, myfinetype2 As Decimal, myfinetype3 As Decimal
        Dim mList As Integer
        Dim myContractParam As String

        Try
            ' A zero start item, a zero end item or a reversed range returns zero without touching
            ' the database; equal bounds select a single item.
            If ChkBeginItem = 0 Then
                CalcFineByItem = Decimal.Zero
                Exit Try
            End If
            If ChkEndItem = 0 Then
                CalcFineByItem = Decimal.Zero
                Exit Try
            End If
            If ChkEndItem < ChkBeginItem Then
                CalcFineByItem = Decimal.Zero
                Exit Try
            End If

            '### เช็คเลขที่สัญญา
            If Len(Trim(ChkContractNo)) = 0 Then
                CalcFineByItem = Decimal.Zero
                Exit Try
            End If


            Select Case myDatabasetype
                Case 0 : myCmd = New OleDbCommand
                Case 1 : myCmd = New SqlCommand
                Case 2 : myCmd = New MySqlCommand
            End Select

            myfinetype1 = 0
            myfinetype2 = 0
            myfinetype3 = 0

            With myConnChk
                If .State = ConnectionState.Closed Then
                    .Open()
                End If
            End With

            sqlstr = "Select * From Fineformula  "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConnChk
                mySqldr = .ExecuteReader()
            End With

            With mySqldr
                Try
                    .Read()
                    If .HasRows = True Then
                        myfinetype1 = .Item("Finetype1")
                        myfinetype2 = .Item("Finetype2")
                        myfinetype3 = .Item("Finetype3")
                    End If
                Finally
                    .Close()
                End Try
            End With

            If myDatabasetype = 0 Then
                myContractParam = "?"
            Else
                myContractParam = "@ContractNo"
            End If

            ' Chkstatus "N" limits the rows to Status 'N'; any other value, including an empty
            ' string, includes every status. The Decimal item bounds are concatenated into the SQL
            ' text.
            If Chkstatus = "N" Then
                sqlstr = "Select * From View_arcard  " & _
                         " Where ContractNo = " & myContractParam & _
                         " And  Item Between " & ChkBeginItem & " And " & ChkEndItem & _
                            " And Status = 'N'" & _
                          " Order By Dateline "
            Else
                sqlstr = "Select * From View_arcard  " & _
                      " Where ContractNo = " & myContractParam & _
                      " And  Item Between " & ChkBeginItem & " And " & ChkEndItem & _
                       " Order By Dateline "
            End If


            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter : myAdapter.SelectCommand = New OleDbCommand(sqlstr, myConnChk)
                Case 1 : myAdapter = New SqlDataAdapter : myAdapter.SelectCommand = New SqlCommand(sqlstr, myConnChk)
                Case 2 : myAdapter = New MySqlDataAdapter : myAdapter.SelectCommand = New MySqlCommand(sqlstr, myConnChk)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@ContractNo", ChkContractNo)

            myDataset = New DataSet
            ' The filled table is named "View_card" whatever view was queried, and it is read back
            ' by that name.
            myAdapter.Fill(myDataset, "View_card")
            myCredittable = myDataset.Tables("View_card")

            myFineamount = 0
            myCalcCost = 0
            mySumfine = 0
            myTotalfine = 0
            CountTimes = 0
            ' The overdue test and the four fine formulas match CalcFineCredit line for line, so
            ' any change to one should be mirrored in the other.
            For myI = 0 To myCredittable.Rows.Count - 1
                CountTimes = CountTimes + 1
                myDatarow = myCredittable.Rows(myI)
                myFineamount = myCredittable.Rows(myI).Item("Paymoney")
                myFinetype = myCredittable.Rows(myI).Item("Finetype")
                myXDate = myCredittable.Rows(myI).Item("Dateline")
                myDiffDate = DateDiff("d", myXDate, Chkdate) - myDayadj
                If myDiffDate > 0 Then
                    If myFinetype = "1" Then
                        myCalcCost = ((myFineamount + mySumfine) * myfinetype1) / 100
                        myTotalfine = myCalcCost + mySumfine
                        mySumfine = myCalcCost + mySumfine
                    End If
                    If myFinetype = "2" Then
                        myTotalfine = myfinetype2 * CountTimes
                    End If
                    If myFinetype = "3" Then
                        myTotalfine = ((myFineamount * CountTimes) * (myfinetype3)) / 100
                    End If
                    If myFinetype = "4" Then
                        myTotalfine = ((myFineamount * CountTimes)) / 100
                    End If
                End If
            Next
            CalcFineByItem = myTotalfine
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            CalcFineByItem = Decimal.Zero
        End Try
    End Function
End Module
