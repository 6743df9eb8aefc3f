' Converts dates into the date text that SQL statements need, pads running numbers to a set width,
' works out overdue fines and overdue installment counts for a contract, keeps a form's Add/Edit
' mode in its title, checks a grid column for duplicates and spells money out in Thai and English
' words. CheckDateTime, SeekDateTime, CalcFine and CalcItem choose their output or driver classes
' from myDatabasetype. Both fine routines first read rates from the first Fineformula row, then
' scan View_arcard rows in Dateline order. CalcFine and CalcItem assign the module's myCmd,
' mySqldr and myAdapter instead of locals, so each call replaces what those held. The database
' routines open a closed connection, leave it open, and turn any exception into a message box and
' a zero result.
Partial Module myModule

    '0=use ms access , 1= use ms sqlserver 2005, 2= use mysql

#Region "create function to Change format of DateTime"
    ''' <summary>
    ''' Builds date text for storing values, taking the day, month and year by fixed positions from
    ''' one formatted string.
    ''' </summary>
    Public Function CheckDateTime(ByVal inputDate As DateTime) As String

        ' The "dd/MM/yyyy HH:mm" pattern fixes the layout: day at 1-2, month at 4-5, year at 7-10,
        ' and " HH:mm" from position 11 on, which each branch appends unchanged.
        Dim myDate As String = Format(inputDate, "dd/MM/yyyy HH:mm")
        Dim mmDay As String = Mid(myDate, 1, 2)
        Dim mmMonth As String = Mid(myDate, 4, 2)
        Dim mmYear As String = Mid(myDate, 7, 4)
        Dim numYear As Integer = CInt(mmYear)
        ' A year above 2500 is lowered by 543, so 2567 becomes 2024; values at or below 2500 pass
        ' through.
        If numYear > 2500 Then
            numYear = numYear - 543
        End If

        If myDatabasetype = 0 Then
            ' Type 0 stays day-first and uses mmYear, the year text as formatted, so the 543
            ' adjustment does not reach this branch; 5 March 2024 14:30 gives "05/03/2024 14:30".
            Return mmDay & "/" & mmMonth & "/" & mmYear & Mid(myDate, 11, myDate.Length)
        ElseIf myDatabasetype = 1 Then
            ' Month-first with the adjusted year: 5 March 2024 14:30 gives "03/05/2024 14:30".
            Return mmMonth & "/" & mmDay & "/" & numYear & Mid(myDate, 11, myDate.Length)
        ElseIf myDatabasetype = 2 Then
            ' Year-month-day order: the same date gives "2024-03-05 14:30".
            Return numYear & "-" & mmMonth & "-" & mmDay & Mid(myDate, 11, myDate.Length)
        Else
            ' Any myDatabasetype other than 0, 1 or 2 yields an empty string, which callers
            ' receive with no error.
            Return ""
        End If
    End Function
#End Region

#Region "create function to Change format of DateTime for search statment"
    ''' <summary>
    ''' Same splitting as CheckDateTime, but the result carries its own delimiters so it can be
    ''' placed straight into a WHERE clause.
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
            ' Type 0 wraps a month-first date in # marks and uses the adjusted year: 5 March 2024
            ' 14:30 gives "#03/05/2024 14:30#".
            Return "#" & mmMonth & "/" & mmDay & "/" & numYear & Mid(myDate, 11, myDate.Length) & "#"
        ElseIf myDatabasetype = 1 Then
            ' Types 1 and 2 wrap the text in single quotes; type 1 is month-first, type 2
            ' year-first.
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
    ''' Left-pads inputDigit with zeros to the width named by myRunDigit, which only the values "3"
    ''' to "7" affect.
    ''' </summary>
    Public Function RunDigit(ByVal inputDigit As Integer) As String

        ' When myRunDigit is none of "3" to "7", the result stays "000" whatever inputDigit is.
        Dim myRun As String = "000"
        If myRunDigit = "3" Then
            ' The tests run in rising order, so the last threshold passed sets the padding: with
            ' "3", 7 gives "007", 42 gives "042", and 1234 gives "1234", since a number wider than
            ' the width is not cut.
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
            ' With "5", 42 passes only the >9 test and becomes "00042".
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
    ''' Sums the overdue fine for one contract up to Chkdate over its unpaid installments, using the
    ''' rate and formula each row's Finetype selects.
    ''' </summary>
    Public Function CalcFine(ByVal myConnChk As Object, ByVal ChkContractNo As String, ByVal Chkdate As Date) As Decimal

        Try
            ' A blank contract number returns 0 before any database work is done.
            If Microsoft.VisualBasic.Trim(ChkContractNo).Length = 0 Then
                Return 0
            End If

            ' The command class follows the driver; for any other myDatabasetype the shared myCmd
            ' keeps whatever it held before.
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

            ' myConnChk is typed Object, so State and Open are resolved at run time and the object
            ' must be one of the three connection types.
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
            Try
                ' Only the first Fineformula row is read; with no rows the three rates stay 0, so
                ' every fine works out to 0 except type 4.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ChkFine1 = CDec(mySqldr.Item("Finetype1"))
                    ChkFine2 = CDec(mySqldr.Item("Finetype2"))
                    ChkFine3 = CDec(mySqldr.Item("Finetype3"))
                End If
            Finally
                mySqldr.Close()
            End Try

            ' OleDb matches parameters by position with "?", while the other two drivers need the
            ' named @ContractNo placeholder.
            Dim myParam As String = "@ContractNo"
            If myDatabasetype = 0 Then
                myParam = "?"
            End If
            ' The date limit comes from SeekDate and is written into the SQL text; only the
            ' contract number goes in as a parameter.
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
            ' The same name is used for every driver; under OleDb the value binds to the single
            ' "?" by position.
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

            ' Item is the 1-based position of the row among the returned rows, not the Item column
            ' of the view.
            For i As Integer = 0 To myDatatable.Rows.Count - 1
                Item = Item + 1
                myRow = myDatatable.Rows(i)
                ChkPaymoney = myDatatable.Rows(i).Item("Paymoney")
                myFinetype = myDatatable.Rows(i).Item("Finetype")
                mydatetime = CDate(myDatatable.Rows(i).Item("Dateline"))  'วันที่จ่ายค่างวด
                ' Days late is the day difference from Dateline to Chkdate less myDayadj, and only
                ' rows with a positive result add a fine.
                myDay = DateDiff(DateInterval.Day, mydatetime, Chkdate) - myDayadj 'จำนวนวันค้างชำระ  
                If myDay > 0 Then   'ค้างชำระ
                    If myFinetype = "1" Then
                        ' Type 1 compounds: each overdue row charges the rate on its Paymoney plus
                        ' the fine so far. At 2% on two rows of 1000, row 1 gives 20 and row 2
                        ' gives (1000 + 20) x 2 / 100 = 20.4, so ttlFine reaches 40.4.
                        tmpFine1 = ((ChkPaymoney + ttlFine1) * ChkFine1) / 100
                        ttlFine = tmpFine1 + ttlFine1
                        ttlFine1 = tmpFine1 + ttlFine1
                    End If
                    If myFinetype = "2" Then
                        ' Types 2 to 4 replace ttlFine instead of adding to it, so the value set
                        ' by the last overdue row of these types is the one returned; at a rate of
                        ' 50, three overdue rows give 150.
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
            ' With no overdue rows the result is 0.
            Return ttlFine

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return 0
        End Try

    End Function
#End Region

#Region "Function CalcFineByItem ของตาราง Data Grid"
    ''' <summary>
    ''' Works like CalcFine but always through OleDb, and picks installments by an inclusive item
    ''' range rather than by due date.
    ''' </summary>
    Public Function CalcFineByItem(ByVal myConnChk As OleDb.OleDbConnection, ByVal ChkContractNo As String, ByVal Chkdate As Date, ByVal ChkBeginItem As Decimal, ByVal ChkEndItem As Decimal, ByVal Chkstatus As String) As Decimal

        Try
            ' A zero bound, a reversed range or a blank contract returns 0 before the connection
            ' is touched.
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
            Try
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ChkFine1 = CDec(mySqldr.Item("Finetype1"))
                    ChkFine2 = CDec(mySqldr.Item("Finetype2"))
                    ChkFine3 = CDec(mySqldr.Item("Finetype3"))
                End If
            Finally
                mySqldr.Close()
            End Try
            ' Status "N" restricts the range to unpaid rows; any other Chkstatus includes every
            ' row in the range.
            If Chkstatus = "N" Then
                ' The range bounds are Decimal values concatenated into the SQL text, and Between
                ' includes both ends.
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
                ' Item restarts at 1 for the first row found, so a range of 5 to 7 gives
                ' multipliers 1, 2 and 3.
                Item = Item + 1
                myRow = myDatatable.Rows(i)
                ChkPaymoney = myDatatable.Rows(i).Item("Paymoney")
                myFinetype = myDatatable.Rows(i).Item("Finetype")

                mydatetime = CDate(myDatatable.Rows(i).Item("Dateline"))  'วันที่จ่ายค่างวด
                ' Overdue test, rates and formulas match CalcFine, including myDayadj.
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
    ''' Counts a contract's unpaid installments with Dateline on or before Chkdate, returning 0 for
    ''' a blank contract or on any error.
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
            ' Uses the same filter as the CalcFine row query, so the count here matches the rows
            ' CalcFine scans.
            Dim mystr As String = "Select Count(*) As CountItem From View_arcard   Where ContractNo = " & myParam & " And  Dateline <=  " & SeekDate(Chkdate) & " And Status = 'N' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mystr
                .Connection = myConnChk
                ' A command is created on each call before this line, so only this one parameter
                ' is attached.
                .Parameters.AddWithValue("@ContractNo", ChkContractNo)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Count(*) always returns one row, and its value is converted to Integer.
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

#Region "create function to Set Mode of form"
    ' The Add/Edit mode is kept only in the window title: SetMode puts a mark after the title,
    ' ChkMode reads it back, SwitchMode (F12) turns it over and ShowFormText takes it off.
    Public Function SetMode(ByVal mFormtext As String, ByVal mMode As String) As String
        ' The title is stripped before a mark is added, so calling it again replaces the mark
        ' instead of stacking a second one.
        If mMode = "Add" Then
            Return ShowFormText(mFormtext) & " [Add]"
        Else
            Return ShowFormText(mFormtext) & " [Edit]"
        End If
    End Function
    Public Function ChkMode(ByVal mFormtext As String) As String
        ' Any title not ending in " [Add]" counts as Edit, even one that has no mark at all.
        If Trim(mFormtext).EndsWith(" [Add]") Then
            Return "A"
        Else
            Return "E"
        End If
    End Function
    Public Function SwitchMode(ByVal mFormtext As String) As String
        If ChkMode(mFormtext) = "A" Then
            Return SetMode(mFormtext, "Edit")
        Else
            Return SetMode(mFormtext, "Add")
        End If
    End Function
    Public Function ShowFormText(ByVal mFormtext As String) As String
        Dim mText As String = Trim(mFormtext)
        ' 6 and 7 are the lengths of " [Add]" and " [Edit]"; one mark is removed and the trimmed
        ' text is returned.
        If mText.EndsWith(" [Add]") Then mText = mText.Substring(0, mText.Length - 6)
        If mText.EndsWith(" [Edit]") Then mText = mText.Substring(0, mText.Length - 7)
        Return mText
    End Function
#End Region

#Region "create function to Check Duplicate in Grid"
    ''' <summary>
    ''' True when a row other than the focused one holds mValue in column mFieldname.
    ''' </summary>
    Public Function CheckDup(ByVal mValue As String, ByVal mFieldname As String, ByVal mGridView As DevExpress.XtraGrid.Views.Grid.GridView) As Boolean
        ' Runs through row handles 0 to RowCount - 1 and skips the focused row, so the row being
        ' edited is not compared with itself.
        For i As Integer = 0 To mGridView.RowCount - 1
            If i <> mGridView.FocusedRowHandle Then
                ' Appending "" turns an empty cell value into text, and both sides are trimmed, so
                ' " A " matches "A".
                If Trim(mGridView.GetRowCellValue(i, mGridView.Columns(mFieldname)) & "") = Trim(mValue) Then Return True
            End If
        Next
        Return False
    End Function
#End Region

#Region "create function to Change Number to Text"
    ''' <summary>
    ''' 1234.50 gives "หนึ่งพันสองร้อยสามสิบสี่บาทห้าสิบสตางค์", 21 gives "ยี่สิบเอ็ดบาทถ้วน".
    ''' </summary>
    Public Function ThaiBaht(ByVal mAmount As Decimal) As String
        ' The amount is rounded to two decimals before splitting, so 1234.505 becomes 1234.51,
        ' giving 1234 baht and 51 satang.
        Dim mBaht As Decimal = Math.Floor(Math.Abs(Math.Round(mAmount, 2)))
        Dim mSatang As Integer = CInt((Math.Abs(Math.Round(mAmount, 2)) - mBaht) * 100)
        Dim mText As String = ""
        If mAmount < 0 Then mText = "ลบ"
        ' Under one baht only satang words are written; a zero amount falls through to the last
        ' branch and gives "ศูนย์บาทถ้วน".
        If mBaht = 0 And mSatang > 0 Then
            mText = mText & ThaiNumber(mSatang.ToString) & "สตางค์"
        ElseIf mSatang > 0 Then
            mText = mText & ThaiNumber(mBaht.ToString) & "บาท" & ThaiNumber(mSatang.ToString) & "สตางค์"
        Else
            mText = mText & ThaiNumber(mBaht.ToString) & "บาทถ้วน"
        End If
        Return mText
    End Function
    Private Function ThaiNumber(ByVal mDigit As String) As String
        Dim mNum() As String = {"ศูนย์", "หนึ่ง", "สอง", "สาม", "สี่", "ห้า", "หก", "เจ็ด", "แปด", "เก้า"}
        Dim mUnit() As String = {"", "สิบ", "ร้อย", "พัน", "หมื่น", "แสน"}
        Dim mText As String = ""
        ' Digits beyond six are converted recursively and then the last six digits continue below,
        ' so 1000001 gives "หนึ่งล้าน" and then "เอ็ด".
        If mDigit.Length > 6 Then
            ' Every six digits from the right end in ล้าน.
            mText = ThaiNumber(mDigit.Substring(0, mDigit.Length - 6)) & "ล้าน"
            mDigit = mDigit.Substring(mDigit.Length - 6)
        ElseIf CInt(mDigit) = 0 Then
            Return mNum(0)
        End If
        For i As Integer = 0 To mDigit.Length - 1
            Dim n As Integer = CInt(mDigit.Substring(i, 1))
            Dim u As Integer = mDigit.Length - 1 - i
            ' Zero digits add nothing, which is why 105 reads as one hundred then five with no
            ' word for the zero.
            If n = 0 Then Continue For
            ' A 1 in the units place becomes "เอ็ด" only after other words; 21 gives "ยี่สิบเอ็ด",
            ' but 1 alone stays "หนึ่ง".
            If u = 0 And n = 1 And mText.Length > 0 Then
                mText = mText & "เอ็ด"
            ElseIf u = 1 And n = 1 Then
                mText = mText & "สิบ"
            ElseIf u = 1 And n = 2 Then
                mText = mText & "ยี่สิบ"
            Else
                mText = mText & mNum(n) & mUnit(u)
            End If
        Next
        Return mText
    End Function
    ''' <summary>
    ''' 1234.50 with "BAHT", "SATANG" gives "ONE THOUSAND TWO HUNDRED THIRTY FOUR BAHT AND FIFTY SATANG".
    ''' </summary>
    Public Function EngBaht(ByVal mAmount As Decimal, ByVal mMaincurrency As String, ByVal mSubcurrency As String) As String
        ' Rounding and splitting match ThaiBaht, with the fraction given as whole cents.
        Dim mBaht As Decimal = Math.Floor(Math.Abs(Math.Round(mAmount, 2)))
        Dim mCent As Integer = CInt((Math.Abs(Math.Round(mAmount, 2)) - mBaht) * 100)
        Dim mText As String = ""
        If mAmount < 0 Then mText = "MINUS "
        ' The words come from EngNumber, so an amount under one unit writes "ZERO" before the
        ' currency name.
        mText = mText & EngNumber(mBaht) & " " & mMaincurrency
        If mCent > 0 Then
            mText = mText & " AND " & EngNumber(mCent) & " " & mSubcurrency
        Else
            ' No cents appends " ONLY": 100 with "BAHT" gives "ONE HUNDRED BAHT ONLY".
            mText = mText & " ONLY"
        End If
        Return mText
    End Function
    Private Function EngNumber(ByVal mNumber As Decimal) As String
        Dim mOne() As String = {"", "ONE", "TWO", "THREE", "FOUR", "FIVE", "SIX", "SEVEN", "EIGHT", "NINE", "TEN", "ELEVEN", "TWELVE", "THIRTEEN", "FOURTEEN", "FIFTEEN", "SIXTEEN", "SEVENTEEN", "EIGHTEEN", "NINETEEN"}
        Dim mTen() As String = {"", "", "TWENTY", "THIRTY", "FORTY", "FIFTY", "SIXTY", "SEVENTY", "EIGHTY", "NINETY"}
        Dim mScale() As String = {"", " THOUSAND", " MILLION", " BILLION", " TRILLION"}
        Dim mText As String = ""
        Dim s As Integer = 0
        If mNumber = 0 Then Return "ZERO"
        ' Takes three digits at a time from the right, with s as the scale index that grows for
        ' every group, empty ones too, so 1000000 gives "ONE MILLION".
        Do While mNumber > 0
            Dim n As Integer = CInt(mNumber Mod 1000)
            mNumber = Math.Floor(mNumber / 1000)
            If n > 0 Then
                Dim mPart As String = ""
                ' Hundreds come from the first digit, then the last two digits use one word below
                ' twenty or a tens word plus a ones word.
                If n >= 100 Then mPart = mOne(n \ 100) & " HUNDRED "
                n = n Mod 100
                If n >= 20 Then
                    mPart = mPart & mTen(n \ 10) & " " & mOne(n Mod 10)
                Else
                    mPart = mPart & mOne(n)
                End If
                ' Each new group goes in front of the text so far, and the trims remove the spare
                ' spaces left by empty words such as the ones part of 20; 1234 gives "ONE THOUSAND
                ' TWO HUNDRED THIRTY FOUR".
                mText = Trim(Trim(mPart) & mScale(s) & " " & mText)
            End If
            s = s + 1
        Loop
        Return mText
    End Function
#End Region

End Module
