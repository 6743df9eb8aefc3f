Partial Module myModule

    '0=use ms access , 1= use ms sqlserver 2005, 2= use mysql

#Region "create function to Change format of DateTime"
    ''' <summary>
    ''' Returns the date text in the layout each database expects. Any other database type gives "".
    ''' </summary>
    Public Function CheckDateTime(ByVal inputDate As DateTime) As String

        ' This fixed pattern puts the day, month and year at known positions for the Mid calls.
        ' Position 11 onward is " HH:mm".
        Dim myDate As String = Format(inputDate, "dd/MM/yyyy HH:mm")
        Dim mmDay As String = Mid(myDate, 1, 2)
        Dim mmMonth As String = Mid(myDate, 4, 2)
        Dim mmYear As String = Mid(myDate, 7, 4)
        Dim numYear As Integer = CInt(mmYear)
        ' A year above 2500 is taken as Buddhist era, so 543 is subtracted; for example 2567
        ' becomes 2024.
        If numYear > 2500 Then
            numYear = numYear - 543
        End If

        If myDatabasetype = 0 Then
            Return mmDay & "/" & mmMonth & "/" & mmYear & Mid(myDate, 11, myDate.Length)
        ElseIf myDatabasetype = 1 Then
            Return mmMonth & "/" & mmDay & "/" & numYear & Mid(myDate, 11, myDate.Length)
        ElseIf myDatabasetype = 2 Then
            Return numYear & "-" & mmMonth & "-" & mmDay & Mid(myDate, 11, myDate.Length)
        Else
            Return ""
        End If
    End Function
#End Region

#Region "create function to Change format of DateTime for search statment"
    ''' <summary>
    ''' Returns a date literal ready to splice into a WHERE clause: wrapped in # for Access and in
    ''' quotes for SQL Server and MySQL. Any other database type gives "".
    ''' </summary>
    Public Function SeekDateTime(ByVal inputDate As DateTime) As String

        Dim myDate As String = Format(inputDate, "dd/MM/yyyy HH:mm")
        Dim mmDay As String = Mid(myDate, 1, 2)
        Dim mmMonth As String = Mid(myDate, 4, 2)
        Dim mmYear As String = Mid(myDate, 7, 4)
        Dim numYear As Integer = CInt(mmYear)
        If numYear > 2500 Then
            numYear = numYear - 543
        End If

        If myDatabasetype = 0 Then
            Return "#" & mmMonth & "/" & mmDay & "/" & numYear & Mid(myDate, 11, myDate.Length) & "#"
        ElseIf myDatabasetype = 1 Then
            Return "'" & mmMonth & "/" & mmDay & "/" & numYear & Mid(myDate, 11, myDate.Length) & "'"
        ElseIf myDatabasetype = 2 Then
            Return "'" & numYear & "-" & mmMonth & "-" & mmDay & Mid(myDate, 11, myDate.Length) & "'"
        Else
            Return ""
        End If

    End Function
#End Region

#Region "create function to Change format of Runing Digit"
    ''' <summary>
    ''' Zero-pads inputDigit to the width in myRunDigit. With "5", 42 becomes "00042". A number
    ''' wider than the width is returned as is. A width other than "3" to "7" always gives "000",
    ''' whatever the input.
    ''' </summary>
    Public Function RunDigit(ByVal inputDigit As Integer) As String

        Dim myRun As String = "000"
        If myRunDigit = "3" Then
            myRun = "00" & CStr(inputDigit)
            If inputDigit > 9 Then
                myRun = "0" & CStr(inputDigit)
            End If
            If inputDigit > 99 Then
                myRun = CStr(inputDigit)
            End If
        End If

        If myRunDigit = "4" Then
            myRun = "000" & CStr(inputDigit)
            If inputDigit > 9 Then
                myRun = "00" & CStr(inputDigit)
            End If
            If inputDigit > 99 Then
                myRun = "0" & CStr(inputDigit)
            End If
            If inputDigit > 999 Then
                myRun = CStr(inputDigit)
            End If
        End If

        If myRunDigit = "5" Then
            myRun = "0000" & CStr(inputDigit)
            If inputDigit > 9 Then
                myRun = "000" & CStr(inputDigit)
            End If
            If inputDigit > 99 Then
                myRun = "00" & CStr(inputDigit)
            End If
            If inputDigit > 999 Then
                myRun = "0" & CStr(inputDigit)
            End If
            If inputDigit > 9999 Then
                myRun = CStr(inputDigit)
            End If
        End If

        If myRunDigit = "6" Then
            myRun = "00000" & CStr(inputDigit)
            If inputDigit > 9 Then
                myRun = "0000" & CStr(inputDigit)
            End If
            If inputDigit > 99 Then
                myRun = "000" & CStr(inputDigit)
            End If
            If inputDigit > 999 Then
                myRun = "00" & CStr(inputDigit)
            End If
            If inputDigit > 9999 Then
                myRun = "0" & CStr(inputDigit)
            End If
            If inputDigit > 99999 Then
                myRun = CStr(inputDigit)
            End If
        End If

        If myRunDigit = "7" Then
            myRun = "000000" & CStr(inputDigit)
            If inputDigit > 9 Then
                myRun = "00000" & CStr(inputDigit)
            End If
            If inputDigit > 99 Then
                myRun = "0000" & CStr(inputDigit)
            End If
            If inputDigit > 999 Then
                myRun = "000" & CStr(inputDigit)
            End If
            If inputDigit > 9999 Then
                myRun = "00" & CStr(inputDigit)
            End If
            If inputDigit > 99999 Then
                myRun = "0" & CStr(inputDigit)
            End If
            If inputDigit > 999999 Then
                myRun = CStr(inputDigit)
            End If
        End If

        Return myRun

    End Function
#End Region

#Region "Public Function CalcFine"
    ''' <summary>
    ''' Returns the fine owed on a contract's unpaid installments due on or before Chkdate. Any
    ''' error is shown in a message box and returns 0, so 0 can mean either no fine or a failure.
    ''' </summary>
    Public Function CalcFine(ByVal myConnChk As Object, ByVal ChkContractNo As String, ByVal Chkdate As Date) As Decimal

        Try
            ' A blank contract number returns 0 before any database work.
            If Microsoft.VisualBasic.Trim(ChkContractNo).Length = 0 Then
                Return 0
            End If

            If myDatabasetype = 0 Then
                myCmd = New OleDb.OleDbCommand
            ElseIf myDatabasetype = 1 Then
                myCmd = New SqlClient.SqlCommand
            ElseIf myDatabasetype = 2 Then
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
            End If


            Dim ChkFine1 As Decimal = 0 '% ค่าปรับ อัตรา ค้างชำระ (ร้อยละ* (งวด + ดอกเบี้ย))
            Dim ChkFine2 As Decimal = 0
            Dim ChkFine3 As Decimal = 0

            ' Opens the connection only if closed and never closes it; the caller owns it.
            With myConnChk
                If .State = ConnectionState.Closed Then
                    .Open()
                End If
            End With

            Dim mystr As String
            mystr = "Select * From Fineformula  "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mystr
                .Connection = myConnChk
                mySqldr = .ExecuteReader
            End With
            ' Only the first Fineformula row is read. With no rows, every rate stays 0.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ChkFine1 = CDec(mySqldr.Item("Finetype1"))
                ChkFine2 = CDec(mySqldr.Item("Finetype2"))
                ChkFine3 = CDec(mySqldr.Item("Finetype3"))
            End If
            mySqldr.Close()

            Dim myParam As String = "@ContractNo"
            ' OleDb binds parameters by position with "?". The name given to AddWithValue is then
            ' ignored.
            If myDatabasetype = 0 Then
                myParam = "?"
            End If
            mystr = "Select * From View_arcard   Where ContractNo = " & myParam & " And  Dateline <=  " & SeekDate(Chkdate) & " And Status = 'N' Order By Dateline "

            If myDatabasetype = 0 Then
                myAdapter = New OleDb.OleDbDataAdapter
                myAdapter.SelectCommand = New OleDb.OleDbCommand(mystr, CType(myConnChk, OleDb.OleDbConnection))
            ElseIf myDatabasetype = 1 Then
                myAdapter = New SqlClient.SqlDataAdapter
                myAdapter.SelectCommand = New SqlClient.SqlCommand(mystr, CType(myConnChk, SqlClient.SqlConnection))
            ElseIf myDatabasetype = 2 Then
                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mystr, CType(myConnChk, MySql.Data.MySqlClient.MySqlConnection))
            End If
            myAdapter.SelectCommand.Parameters.AddWithValue("@ContractNo", ChkContractNo)

            Dim myDataset As DataSet = New DataSet
            myAdapter.Fill(myDataset, "View_card")
            Dim myDatatable As DataTable = myDataset.Tables("View_card")

            Dim myRow As DataRow
            Dim ChkPaymoney As Decimal = 0
            Dim myFinetype As String
            Dim mydatetime As DateTime
            Dim myDay As Integer
            Dim tmpFine1 As Decimal = 0
            Dim ttlFine As Decimal = 0
            Dim ttlFine1 As Decimal = 0
            Dim Item As Integer = 0

            For i As Integer = 0 To myDatatable.Rows.Count - 1
                ' Item is the row's 1-based position in the Dateline order. It counts every row
                ' returned, including rows still inside the grace period.
                Item = Item + 1
                myRow = myDatatable.Rows(i)
                ChkPaymoney = myDatatable.Rows(i).Item("Paymoney")
                myFinetype = myDatatable.Rows(i).Item("Finetype")
                mydatetime = CDate(myDatatable.Rows(i).Item("Dateline"))  'วันที่จ่ายค่างวด
                ' Days past due, minus the grace days. For a due date on the 1st, a check date on
                ' the 10th and myDayadj of 7, this gives 9 - 7 = 2, so the installment is overdue.
                myDay = DateDiff(DateInterval.Day, mydatetime, Chkdate) - myDayadj 'จำนวนวันค้างชำระ  
                If myDay > 0 Then   'ค้างชำระ
                    If myFinetype = "1" Then
                        ' Compounding: each overdue installment is charged ChkFine1 percent of its
                        ' payment plus all earlier fines. With a rate of 2 and two payments of
                        ' 1000, the fines are 20 then 20.40, for a total of 40.40.
                        tmpFine1 = ((ChkPaymoney + ttlFine1) * ChkFine1) / 100
                        ttlFine = tmpFine1 + ttlFine1
                        ttlFine1 = tmpFine1 + ttlFine1
                    End If
                    If myFinetype = "2" Then
                        ' Types 2 to 4 overwrite ttlFine instead of adding to it, so the last
                        ' overdue row decides the result.
                        ttlFine = ChkFine2 * Item
                    End If
                    If myFinetype = "3" Then
                        ttlFine = (ChkPaymoney * Item * ChkFine3) / 100
                    End If
                    If myFinetype = "4" Then
                        ttlFine = (ChkPaymoney * Item) / 100
                    End If
                End If
            Next
            Return ttlFine

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return 0
        End Try

    End Function
#End Region

#Region "Function CalcFineByItem ของตาราง Data Grid"
    ''' <summary>
    ''' OleDb-only version over the installment numbers ChkBeginItem to ChkEndItem. It returns 0 if
    ''' either bound is 0 or the end is below the begin.
    ''' </summary>
    Public Function CalcFineByItem(ByVal myConnChk As OleDb.OleDbConnection, ByVal ChkContractNo As String, ByVal Chkdate As Date, ByVal ChkBeginItem As Decimal, ByVal ChkEndItem As Decimal, ByVal Chkstatus As String) As Decimal

        Try
            If ChkBeginItem = 0 Then
                Return 0
            End If
            If ChkEndItem = 0 Then
                Return 0
            End If
            If ChkEndItem < ChkBeginItem Then
                Return 0
            End If
            If Microsoft.VisualBasic.Trim(ChkContractNo).Length = 0 Then
                Return 0
            End If

            'create commpand object
            Dim myCmd As New OleDb.OleDbCommand
            Dim ChkFine1 As Decimal = 0 '% ค่าปรับ อัตรา ค้างชำระ (ร้อยละ* (งวด + ดอกเบี้ย))
            Dim ChkFine2 As Decimal = 0
            Dim ChkFine3 As Decimal = 0

            With myConnChk
                If .State = ConnectionState.Closed Then
                    .Open()
                End If
            End With

            Dim mystr As String
            Dim mySqldr As OleDb.OleDbDataReader
            mystr = "Select * From Fineformula  "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mystr
                .Connection = myConnChk
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ChkFine1 = CDec(mySqldr.Item("Finetype1"))
                ChkFine2 = CDec(mySqldr.Item("Finetype2"))
                ChkFine3 = CDec(mySqldr.Item("Finetype3"))
            End If
            mySqldr.Close()
            ' Only "N" limits the rows to unpaid ones; any other status includes paid rows in the
            ' range.
            If Chkstatus = "N" Then
                mystr = "Select * From View_arcard   Where ContractNo = ? And  Item Between " & ChkBeginItem & " And " & ChkEndItem & " And Status = 'N' Order By Dateline "
            Else
                mystr = "Select * From View_arcard   Where ContractNo = ? And  Item Between " & ChkBeginItem & " And " & ChkEndItem & " Order By Dateline "
            End If

            Dim myAdapter As New OleDb.OleDbDataAdapter(mystr, myConnChk)
            myAdapter.SelectCommand.Parameters.AddWithValue("@ContractNo", ChkContractNo)
            Dim myDataset As DataSet = New DataSet
            myDataset.Clear()
            myAdapter.Fill(myDataset, "View_card")
            Dim myDatatable As DataTable = myDataset.Tables("View_card")

            Dim myRow As DataRow
            Dim ChkPaymoney As Decimal = 0
            Dim myFinetype As String
            Dim mydatetime As DateTime
            Dim myDay As Integer
            Dim tmpFine1 As Decimal = 0
            Dim ttlFine As Decimal = 0
            Dim ttlFine1 As Decimal = 0
            Dim Item As Integer = 0

            For i As Integer = 0 To myDatatable.Rows.Count - 1
                ' Here Item counts from the start of the selected range, not from the contract's
                ' first installment.
                Item = Item + 1
                myRow = myDatatable.Rows(i)
                ChkPaymoney = myDatatable.Rows(i).Item("Paymoney")
                myFinetype = myDatatable.Rows(i).Item("Finetype")

                mydatetime = CDate(myDatatable.Rows(i).Item("Dateline"))  'วันที่จ่ายค่างวด
                myDay = DateDiff(DateInterval.Day, mydatetime, Chkdate) - myDayadj 'จำนวนวันค้างชำระ  
                If myDay > 0 Then   'ค้างชำระ
                    If myFinetype = "1" Then
                        tmpFine1 = ((ChkPaymoney + ttlFine1) * ChkFine1) / 100
                        ttlFine = tmpFine1 + ttlFine1
                        ttlFine1 = tmpFine1 + ttlFine1
                    End If
                    If myFinetype = "2" Then
                        ttlFine = ChkFine2 * Item
                    End If
                    If myFinetype = "3" Then
                        ttlFine = (ChkPaymoney * Item * ChkFine3) / 100
                    End If

                    If myFinetype = "4" Then
                        ttlFine = (ChkPaymoney * Item) / 100
                    End If
                End If


            Next
            Return ttlFine

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return 0
        End Try

    End Function
#End Region

#Region "Function คำนาณหาค่างวดที่ค้างชำระ เพื่อใช้ใน Form ภายใน"
    ''' <summary>
    ''' Counts unpaid installments due on or before Chkdate. Unlike CalcFine, grace days are not
    ''' applied.
    ''' </summary>
    Public Function CalcItem(ByVal myConnChk As Object, ByVal ChkContractNo As String, ByVal Chkdate As Date) As Integer

        Try
            If Microsoft.VisualBasic.Trim(ChkContractNo).Length = 0 Then
                Return 0
            End If

            If myDatabasetype = 0 Then
                myCmd = New OleDb.OleDbCommand
            ElseIf myDatabasetype = 1 Then
                myCmd = New SqlClient.SqlCommand
            ElseIf myDatabasetype = 2 Then
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
            End If

            Dim CountItem As Integer = 0

            With myConnChk
                If .State = ConnectionState.Closed Then
                    .Open()
                End If
            End With

            Dim myParam As String = "@ContractNo"
            If myDatabasetype = 0 Then
                myParam = "?"
            End If
            Dim mystr As String = "Select Count(*) As CountItem From View_arcard   Where ContractNo = " & myParam & " And  Dateline <=  " & SeekDate(Chkdate) & " And Status = 'N' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mystr
                .Connection = myConnChk
                .Parameters.AddWithValue("@ContractNo", ChkContractNo)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                CountItem = CInt(mySqldr.Item("CountItem"))
            End If
            mySqldr.Close()
            Return CountItem
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return 0
        End Try

    End Function
#End Region

End Module
