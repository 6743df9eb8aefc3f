' Builds and opens the bill tax reports of this form. PrintData first checks the print or design
' permission, then opens a connection for the configured provider. The selected tab and radio
' button choose a report template, a query and a DataSet. Tabs 0 and 1 each run one filtered
' SELECT over Billtaxhead or View_billtax. Tab 2 builds a twelve-row month table from per-month
' aggregate queries. Each branch loads and compiles a Stimulsoft template, sets its Companyname,
' Printname and ShowCondition values, registers the data and then previews or designs the report;
' the connection, adapter, command and reader live in shared fields, and the Finally block closes
' the connection on every path through the Try.
Imports MySql.Data.MySqlClient
Imports System.Object

Partial Public Class Frm_repbilltax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Serves both printing and designing: pass "P" to preview the report, or any other value to
    ''' open the template in the designer. TabControl.SelectedIndex picks one tab's branches, and
    ''' within that tab every checked radio button runs its own branch in turn. Nothing is returned.
    ''' A failure anywhere inside the Try shows mErrorMsg followed by the exception text.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' Holds the rows the report is registered with. Each branch creates a fresh DataSet, so no
        ' rows carry over from one branch to the next.
        Dim myDa As DataSet
        ' Scratch row used only by the two tab 2 month loops, created anew for each month.
        Dim myRow As DataRow

        ' Full path of the .mrt template for the chosen report, built from myReportPath plus a
        ' fixed file name per branch.
        Dim Templatefile As String
        ' Gregorian year used by the tab 2 month queries. It is assigned only when tab 2 is
        ' selected.
        Dim Myear As Integer
        ' Name given to the DataTable that Fill creates. RegData registers the DataSet's tables
        ' under their names, so this is the name under which the loaded template sees the rows.
        Dim Tablename As String
        ' Loop counter from 1 to 12. It is written into the Months column and into the Month(Days)
        ' filter of each aggregate query.
        Dim Mmonth As Integer

        ' Permission gate before any database work. "P" needs mCanprint and anything else needs
        ' mCandesign. A value of "N" returns at once, with no message and no connection opened,
        ' and any other value lets the call go on.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        ' Creates a new connection object for the configured provider: 0 is OLE DB, 1 is SQL
        ' Server through SqlClient and 2 is MySQL. Any other value leaves myConn as it was. The
        ' same number picks the adapter and command type in every branch below, so the connection,
        ' adapter and command always belong to one provider.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        ' Created once per call. Whichever branch runs loads its own template into this object.
        Dim myReport As New Stimulsoft.Report.StiReport
        ' Text of the query for the current branch. Each branch rebuilds it from scratch before
        ' using it.
        Dim mySql As String = ""

        Try
            ' The wait cursor stays until the Finally block, or until a no-data exit restores it
            ' before showing its message.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' An open connection is closed before its connection string is replaced, because
                ' ADO.NET does not allow the string to change while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Tab 0 reports all filter on the dates in Txtdaybegin and Txtdayend, and on
            ' ComboCardtype when an item after the first is chosen.
            If TabControl.SelectedIndex = 0 Then

                If RadioButton1.Checked = True Then 'วันที่ชำระภาษี
                    ' Templates are read from myReportPath at run time. A missing file makes Load
                    ' throw, which lands in the Catch and shows the error message.
                    Templatefile = myReportPath & "\Rep_billtaxbyday.mrt"

                    ' Selects headers from Billtaxhead with Billstatus '1' whose Days fall in the
                    ' picked range. BETWEEN includes both bounds, so begin and end on the same day
                    ' select that day's bills.
                    mySql = " Select * From Billtaxhead "
                    ' SeekDate supplies the text for each bound, which is placed straight into the
                    ' statement, so the bound's format is whatever that helper returns.
                    mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySql = mySql & " And Billstatus = '1' "

                    ' Index 0 of ComboCardtype means no card type filter. For any later item, the
                    ' first character of its text is the code compared with Cardtype, so an item
                    ' whose text starts with "B" filters on Cardtype = 'B'.
                    If ComboCardtype.SelectedIndex > 0 Then
                        mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    End If

                    ' Rows reach the report in date order.
                    mySql = mySql & " Order By Days"

                    Tablename = "Billtaxhead"

                    ' The adapter follows the same provider number as the connection, because an
                    ' adapter of another provider could not run its command on myConn.
                    Select Case myDatabasetype
                        Case 0
                            Myadapter = New OleDb.OleDbDataAdapter
                            Myadapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            Myadapter = New SqlClient.SqlDataAdapter
                            Myadapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            Myadapter = New MySqlDataAdapter
                            Myadapter.SelectCommand = New MySqlCommand(mySql, myConn)
                    End Select

                    ' Fill creates a table named Billtaxhead in this new DataSet even when no row
                    ' matches. Fill leaves an already open connection open afterwards.
                    myDa = New DataSet
                    Myadapter.Fill(myDa, Tablename)

                    ' Only preview mode stops on an empty result. It restores the cursor, shows
                    ' mNotFoundMsg and returns, and the Finally block still runs. Design mode goes
                    ' on and opens the designer even with no rows.
                    If mChkprintdata = "P" Then
                        If myDa.Tables(Tablename).Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            ' The connection is closed here and again in Finally. Closing an
                            ' ADO.NET connection that is already closed has no effect.
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    ' The script language is set before Load reads the template. Compile then
                    ' builds the report, and the named values below are assigned on the compiled
                    ' report.
                    myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    myReport.Load(Templatefile)
                    myReport.Compile()
                    ' Companyname and Printname come from shared fields, so every report of this
                    ' form carries the same company and user text.
                    myReport("Companyname") = myCompanyName
                    myReport("Printname") = myUserName
                    ' ShowCondition is readable filter text built from the label captions and the
                    ' date texts. For example, labels reading From and To give "From: <begin text>
                    ' To: <end text>", with two spaces between the parts.
                    myReport("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text
                    ' RegData hands the filled DataSet to the report. It must come before Show or
                    ' Design, or the report would render without these rows.
                    myReport.RegData(myDa)
                    ' Show opens a preview of the report. Design opens the same compiled template
                    ' in the designer with the same data registered.
                    If mChkprintdata = "P" Then
                        myReport.Show()
                    Else
                        myReport.Design()
                    End If
                End If


                ' Same shape as the day branch, with an extra filter on Taxtype.
                If RadioButton2.Checked = True Then 'วันที่ชำระภาษี

                    Templatefile = myReportPath & "\Rep_billtaxbytax.mrt"

                    mySql = " Select * From Billtaxhead "
                    mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' The Taxtype code is the first character of ComboTaxtype's text.
                    ' SelectedIndex is not tested here, so whatever item is showing is always
                    ' applied, including the first one.
                    mySql = mySql & " And Taxtype ='" & Mid(ComboTaxtype.Text, 1, 1) & "' "
                    mySql = mySql & " And Billstatus = '1' "

                    If ComboCardtype.SelectedIndex > 0 Then
                        mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    End If

                    mySql = mySql & " Order By Days"

                    Tablename = "Billtaxhead"

                    Select Case myDatabasetype
                        Case 0
                            Myadapter = New OleDb.OleDbDataAdapter
                            Myadapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            Myadapter = New SqlClient.SqlDataAdapter
                            Myadapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            Myadapter = New MySqlDataAdapter
                            Myadapter.SelectCommand = New MySqlCommand(mySql, myConn)
                    End Select

                    myDa = New DataSet
                    Myadapter.Fill(myDa, Tablename)

                    If mChkprintdata = "P" Then
                        If myDa.Tables(Tablename).Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    myReport.Load(Templatefile)
                    myReport.Compile()
                    myReport("Companyname") = myCompanyName
                    myReport("Printname") = myUserName
                    ' The tax type caption and text are appended after the dates, separated by two
                    ' spaces like the other parts.
                    myReport("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text & _
                    "  " & LbTaxtype.Text & ": " & ComboTaxtype.Text
                    myReport.RegData(myDa)
                    If mChkprintdata = "P" Then
                        myReport.Show()
                    Else
                        myReport.Design()
                    End If
                End If

                ' Contract branch: matches Contractno with LIKE against the text in TxtCode1. That
                ' text goes in as a bound parameter rather than as part of the statement text.
                If RadioButton3.Checked = True Then

                    'Seek Document
                    If Trim(TxtCode1.Text).Length > 0 Then
                        ' ShowData is called with the code only when the box holds something other
                        ' than blank space. mDes, used in ShowCondition below, is read as it
                        ' stands whether or not this call ran.
                        Call ShowData(TxtCode1.Text)
                    End If

                    Templatefile = myReportPath & "\Rep_billtaxbycontract.mrt"

                    mySql = " Select * From Billtaxhead "
                    mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' OLE DB takes unnamed "?" placeholders, while SqlClient and MySQL take the
                    ' named @Contractno. The placeholder is therefore chosen by the same provider
                    ' number as the connection.
                    mySql = mySql & " And Contractno Like " & If(myDatabasetype = 0, "?", "@Contractno") & " "
                    mySql = mySql & " And Billstatus = '1' "

                    If ComboCardtype.SelectedIndex > 0 Then
                        mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    End If

                    mySql = mySql & " Order By Days "

                    Tablename = "Billtaxhead"

                    Select Case myDatabasetype
                        Case 0
                            Myadapter = New OleDb.OleDbDataAdapter
                            Myadapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            Myadapter = New SqlClient.SqlDataAdapter
                            Myadapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            Myadapter = New MySqlDataAdapter
                            Myadapter.SelectCommand = New MySqlCommand(mySql, myConn)
                    End Select
                    ' The value is wrapped in % on both sides, so "123" matches any contract
                    ' number containing 123. An empty box gives "%%", which matches every non-null
                    ' contract number. OLE DB binds parameters by position, so for provider 0 the
                    ' name passed here does not matter.
                    Myadapter.SelectCommand.Parameters.AddWithValue("@Contractno", "%" & TxtCode1.Text & "%")

                    myDa = New DataSet
                    ' The parameter must already be on the command at this point, because Fill
                    ' runs the command immediately.
                    Myadapter.Fill(myDa, Tablename)

                    If mChkprintdata = "P" Then
                        If myDa.Tables(Tablename).Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    myReport.Load(Templatefile)
                    myReport.Compile()
                    myReport("Companyname") = myCompanyName
                    myReport("Printname") = myUserName
                    ' The typed contract code and mDes are appended to the date condition, each
                    ' after a colon.
                    myReport("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text & _
                        "  " & LbDoc.Text & ": " & TxtCode1.Text & "  : " & mDes
                    myReport.RegData(myDa)
                    If mChkprintdata = "P" Then
                        myReport.Show()
                    Else
                        myReport.Design()
                    End If
                End If

                ' Pay type branch: reads View_billtax rather than Billtaxhead and filters on a
                ' single pay type.
                If RadioButton4.Checked = True Then 'จำแนกตามรับชำระ
                    Templatefile = myReportPath & "\Rep_billtaxbypaytype.mrt"

                    mySql = " Select *  From View_billtax "
                    mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' Paytype is compared with the first two characters of ComboPaytype's text, so
                    ' an item whose text starts with "03" gives Paytype = '03'. As with the tax
                    ' type, SelectedIndex is not tested.
                    mySql = mySql & " And Paytype='" & Mid(ComboPaytype.Text, 1, 2) & "' "
                    mySql = mySql & " And Billstatus = '1' "

                    If ComboCardtype.SelectedIndex > 0 Then
                        mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    End If

                    ' Ordered by contract number instead of by date.
                    mySql = mySql & " Order By Contractno "

                    ' The table takes the view's name here, which is the name the pay type
                    ' template receives through RegData.
                    Tablename = "View_billtax"

                    Select Case myDatabasetype
                        Case 0
                            Myadapter = New OleDb.OleDbDataAdapter
                            Myadapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            Myadapter = New SqlClient.SqlDataAdapter
                            Myadapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            Myadapter = New MySqlDataAdapter
                            Myadapter.SelectCommand = New MySqlCommand(mySql, myConn)
                    End Select


                    myDa = New DataSet
                    Myadapter.Fill(myDa, Tablename)

                    If mChkprintdata = "P" Then
                        If myDa.Tables(Tablename).Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    myReport.Load(Templatefile)
                    myReport.Compile()
                    myReport("Companyname") = myCompanyName
                    myReport("Printname") = myUserName
                    myReport("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text & _
                    "  " & LbPaytype.Text & ": " & ComboPaytype.Text

                    myReport.RegData(myDa)
                    If mChkprintdata = "P" Then
                        myReport.Show()
                    Else
                        myReport.Design()
                    End If
                End If

                ' Grouped totals per contract. There is one row for each combination of
                ' Contractno, Artitle and Arname, with Paymoney, Loan_paymoney, Interres_paymoney
                ' and Vat_paymoney summed over the bills in the range.
                If RadioButton5.Checked = True Then 'พิมพ์แบบสรุปตามทะเบียนคุม

                    Templatefile = myReportPath & "\Rep_billtaxallbycontract.mrt"

                    ' Each summed column gets an s on the end (Paymoneys, Loan_paymoneys and so
                    ' on). These are the column names the grouped templates receive.
                    mySql = " Select Contractno, Artitle,Arname,Sum(Paymoney) As Paymoneys, Sum(Loan_paymoney) As Loan_paymoneys,"
                    mySql = mySql & " Sum(Interres_paymoney) As Interres_paymoneys, Sum(Vat_paymoney) As Vat_paymoneys "
                    mySql = mySql & " From View_billtax "
                    mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' Only Billstatus '1' rows enter the sums.
                    mySql = mySql & " And Billstatus = '1' "

                    If ComboCardtype.SelectedIndex > 0 Then
                        mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    End If

                    ' Every non-aggregated column in the select list is listed here, as grouped
                    ' queries require. A contract that appears under two different Arname values
                    ' therefore gives two rows.
                    mySql = mySql & " Group By Contractno, Artitle, Arname"
                    mySql = mySql & " Order By Contractno "

                    Tablename = "View_billtax"

                    Select Case myDatabasetype
                        Case 0
                            Myadapter = New OleDb.OleDbDataAdapter
                            Myadapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            Myadapter = New SqlClient.SqlDataAdapter
                            Myadapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            Myadapter = New MySqlDataAdapter
                            Myadapter.SelectCommand = New MySqlCommand(mySql, myConn)
                    End Select


                    myDa = New DataSet
                    Myadapter.Fill(myDa, Tablename)

                    If mChkprintdata = "P" Then
                        If myDa.Tables(Tablename).Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    myReport.Load(Templatefile)
                    myReport.Compile()
                    myReport("Companyname") = myCompanyName
                    myReport("Printname") = myUserName
                    myReport("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text
                    myReport.RegData(myDa)
                    If mChkprintdata = "P" Then
                        myReport.Show()
                    Else
                        myReport.Design()
                    End If
                End If

                ' Grouped totals per Paytype alone, giving one row for each pay type code that has
                ' bills in the range.
                If RadioButton6.Checked = True Then 'พิมพ์แบบสรุปตามทะเบียนคุม

                    Templatefile = myReportPath & "\Rep_billtaxallbypaytype.mrt"

                    mySql = " Select Paytype,Sum(Paymoney) As Paymoneys, Sum(Loan_paymoney) As Loan_paymoneys,"
                    mySql = mySql & " Sum(Interres_paymoney) As Interres_paymoneys, Sum(Vat_paymoney) As Vat_paymoneys "
                    mySql = mySql & " From View_billtax "
                    mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySql = mySql & " And Billstatus = '1' "

                    If ComboCardtype.SelectedIndex > 0 Then
                        mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    End If

                    ' Grouping and ordering by the same column puts the pay type codes in code
                    ' order, for example '01' before '02'.
                    mySql = mySql & " Group By Paytype "
                    mySql = mySql & " Order By Paytype "

                    Tablename = "View_billtax"

                    Select Case myDatabasetype
                        Case 0
                            Myadapter = New OleDb.OleDbDataAdapter
                            Myadapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            Myadapter = New SqlClient.SqlDataAdapter
                            Myadapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            Myadapter = New MySqlDataAdapter
                            Myadapter.SelectCommand = New MySqlCommand(mySql, myConn)
                    End Select


                    myDa = New DataSet
                    Myadapter.Fill(myDa, Tablename)

                    If mChkprintdata = "P" Then
                        If myDa.Tables(Tablename).Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    myReport.Load(Templatefile)
                    myReport.Compile()
                    myReport("Companyname") = myCompanyName
                    myReport("Printname") = myUserName
                    myReport("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text
                    myReport.RegData(myDa)
                    If mChkprintdata = "P" Then
                        myReport.Show()
                    Else
                        myReport.Design()
                    End If
                End If


                ' Grouped totals per contract and pay type. A contract paid with two pay types
                ' gives two rows.
                If RadioButton7.Checked = True Then 'พิมพ์แบบสรุปตามทะเบียนคุม

                    Templatefile = myReportPath & "\Rep_billtaxallbycontractpay.mrt"

                    mySql = " Select Contractno, Artitle,Arname,Paytype,Sum(Paymoney) As Paymoneys, Sum(Loan_paymoney) As Loan_paymoneys,"
                    mySql = mySql & " Sum(Interres_paymoney) As Interres_paymoneys, Sum(Vat_paymoney) As Vat_paymoneys "
                    mySql = mySql & " From View_billtax "
                    mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySql = mySql & " And Billstatus = '1' "

                    If ComboCardtype.SelectedIndex > 0 Then
                        mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    End If

                    mySql = mySql & " Group By Contractno, Artitle,Arname,Paytype "
                    ' Rows come ordered by contract first, then by pay type within each contract.
                    mySql = mySql & " Order By Contractno,Paytype "

                    Tablename = "View_billtax"

                    Select Case myDatabasetype
                        Case 0
                            Myadapter = New OleDb.OleDbDataAdapter
                            Myadapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            Myadapter = New SqlClient.SqlDataAdapter
                            Myadapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            Myadapter = New MySqlDataAdapter
                            Myadapter.SelectCommand = New MySqlCommand(mySql, myConn)
                    End Select


                    myDa = New DataSet
                    Myadapter.Fill(myDa, Tablename)

                    If mChkprintdata = "P" Then
                        If myDa.Tables(Tablename).Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    myReport.Load(Templatefile)
                    myReport.Compile()
                    myReport("Companyname") = myCompanyName
                    myReport("Printname") = myUserName
                    myReport("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text
                    myReport.RegData(myDa)
                    If mChkprintdata = "P" Then
                        myReport.Show()
                    Else
                        myReport.Design()
                    End If
                End If

                ' Same query shape as the day branch, but it selects Billstatus '2' instead of
                ' '1'.
                If RadioButton8.Checked = True Then 'วางบิลภาษี ยกเลิก

                    Templatefile = myReportPath & "\Rep_billtaxbycancel.mrt"

                    mySql = " Select * From Billtaxhead "
                    mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySql = mySql & " And Billstatus = '2' "

                    If ComboCardtype.SelectedIndex > 0 Then
                        mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    End If

                    ' Like the other Billtaxhead branches, the result is ordered by Days and
                    ' reaches the template as the table Billtaxhead.
                    mySql = mySql & " Order By Days"

                    Tablename = "Billtaxhead"

                    Select Case myDatabasetype
                        Case 0
                            Myadapter = New OleDb.OleDbDataAdapter
                            Myadapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            Myadapter = New SqlClient.SqlDataAdapter
                            Myadapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            Myadapter = New MySqlDataAdapter
                            Myadapter.SelectCommand = New MySqlCommand(mySql, myConn)
                    End Select

                    myDa = New DataSet
                    Myadapter.Fill(myDa, Tablename)

                    If mChkprintdata = "P" Then
                        If myDa.Tables(Tablename).Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    myReport.Load(Templatefile)
                    myReport.Compile()
                    myReport("Companyname") = myCompanyName
                    myReport("Printname") = myUserName
                    myReport("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text
                    myReport.RegData(myDa)
                    If mChkprintdata = "P" Then
                        myReport.Show()
                    Else
                        myReport.Design()
                    End If
                End If
            End If


            ' Tab 1 repeats the tab 0 filters with its own controls, such as Txtdaybegin2,
            ' Txtdayend2 and ComboCardtype2. All four of its branches read from View_billtax.
            If TabControl.SelectedIndex = 1 Then

                ' Every View_billtax row in the range with Billstatus '1', in date order.
                If RadioButton9.Checked = True Then 'พิมพ์แบบรายละเอียดตามวันที่

                    Templatefile = myReportPath & "\Rep_billtaxdetailbyday.mrt"

                    mySql = " Select * From View_billtax "
                    ' Only the tab 1 date pickers are read here. The tab 0 pickers play no part in
                    ' these branches.
                    mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin2.DateTime) & " And " & SeekDate(Txtdayend2.DateTime) & " "
                    mySql = mySql & " And Billstatus = '1' "

                    ' ComboCardtype2 follows the same rule as ComboCardtype: index 0 means all
                    ' card types, otherwise its first character is the code.
                    If ComboCardtype2.SelectedIndex > 0 Then
                        mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype2.Text, 1, 1) & "' "
                    End If

                    mySql = mySql & " Order By Days"

                    Tablename = "View_billtax"

                    Select Case myDatabasetype
                        Case 0
                            Myadapter = New OleDb.OleDbDataAdapter
                            Myadapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            Myadapter = New SqlClient.SqlDataAdapter
                            Myadapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            Myadapter = New MySqlDataAdapter
                            Myadapter.SelectCommand = New MySqlCommand(mySql, myConn)
                    End Select

                    myDa = New DataSet
                    Myadapter.Fill(myDa, Tablename)

                    If mChkprintdata = "P" Then
                        If myDa.Tables(Tablename).Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    myReport.Load(Templatefile)
                    myReport.Compile()
                    myReport("Companyname") = myCompanyName
                    myReport("Printname") = myUserName
                    myReport("ShowCondition") = LbBeginday2.Text & ": " & Txtdaybegin2.Text & "  " & LbEndday2.Text & ": " & Txtdayend2.Text
                    myReport.RegData(myDa)
                    If mChkprintdata = "P" Then
                        myReport.Show()
                    Else
                        myReport.Design()
                    End If
                End If


                ' Rows of the view filtered on the Taxtype code taken from the first character of
                ' ComboTaxtype2.
                If RadioButton10.Checked = True Then 'ตามใบเสร็จ
                    Templatefile = myReportPath & "\Rep_billtaxdetailbytax.mrt"

                    mySql = " Select * From View_billtax "
                    mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin2.DateTime) & " And " & SeekDate(Txtdayend2.DateTime) & " "
                    ' ComboTaxtype2 is applied whatever item is selected, including index 0.
                    mySql = mySql & " And Taxtype ='" & Mid(ComboTaxtype2.Text, 1, 1) & "' "
                    mySql = mySql & " And Billstatus = '1' "

                    If ComboCardtype2.SelectedIndex > 0 Then
                        mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype2.Text, 1, 1) & "' "
                    End If

                    mySql = mySql & " Order By Days"

                    Tablename = "View_billtax"

                    Select Case myDatabasetype
                        Case 0
                            Myadapter = New OleDb.OleDbDataAdapter
                            Myadapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            Myadapter = New SqlClient.SqlDataAdapter
                            Myadapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            Myadapter = New MySqlDataAdapter
                            Myadapter.SelectCommand = New MySqlCommand(mySql, myConn)
                    End Select

                    myDa = New DataSet
                    Myadapter.Fill(myDa, Tablename)

                    If mChkprintdata = "P" Then
                        If myDa.Tables(Tablename).Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    myReport.Load(Templatefile)
                    myReport.Compile()
                    myReport("Companyname") = myCompanyName
                    myReport("Printname") = myUserName
                    myReport("ShowCondition") = LbBeginday2.Text & ": " & Txtdaybegin2.Text & "  " & LbEndday2.Text & ": " & Txtdayend2.Text & _
                    "  " & LbTaxtype2.Text & ": " & ComboTaxtype2.Text
                    myReport.RegData(myDa)
                    If mChkprintdata = "P" Then
                        myReport.Show()
                    Else
                        myReport.Design()
                    End If
                End If

                ' Uses TxtCode12 the way the tab 0 contract branch uses TxtCode1.
                If RadioButton11.Checked = True Then 'ตามเลขที่สัญญา

                    'Seek Document
                    If Trim(TxtCode12.Text).Length > 0 Then
                        Call ShowData(TxtCode12.Text)
                    End If

                    Templatefile = myReportPath & "\Rep_billtaxdetailbycontract.mrt"

                    mySql = " Select * From View_billtax "
                    mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin2.DateTime) & " And " & SeekDate(Txtdayend2.DateTime) & " "
                    ' The placeholder follows the provider number, as in the tab 0 contract
                    ' branch.
                    mySql = mySql & " And Contractno Like " & If(myDatabasetype = 0, "?", "@Contractno") & " "
                    mySql = mySql & " And Billstatus = '1' "

                    If ComboCardtype2.SelectedIndex > 0 Then
                        mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype2.Text, 1, 1) & "' "
                    End If

                    mySql = mySql & " Order By Days "

                    Tablename = "View_billtax"

                    Select Case myDatabasetype
                        Case 0
                            Myadapter = New OleDb.OleDbDataAdapter
                            Myadapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            Myadapter = New SqlClient.SqlDataAdapter
                            Myadapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            Myadapter = New MySqlDataAdapter
                            Myadapter.SelectCommand = New MySqlCommand(mySql, myConn)
                    End Select
                    ' The value is wrapped in % again, so "AB" matches any Contractno containing
                    ' AB.
                    Myadapter.SelectCommand.Parameters.AddWithValue("@Contractno", "%" & TxtCode12.Text & "%")

                    myDa = New DataSet
                    Myadapter.Fill(myDa, Tablename)

                    If mChkprintdata = "P" Then
                        If myDa.Tables(Tablename).Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    myReport.Load(Templatefile)
                    myReport.Compile()
                    myReport("Companyname") = myCompanyName
                    myReport("Printname") = myUserName
                    myReport("ShowCondition") = LbBeginday2.Text & ": " & Txtdaybegin2.Text & "  " & LbEndday2.Text & ": " & Txtdayend2.Text & _
                        "  " & LbDoc2.Text & ": " & TxtCode12.Text & "  : " & mDes
                    myReport.RegData(myDa)
                    If mChkprintdata = "P" Then
                        myReport.Show()
                    Else
                        myReport.Design()
                    End If
                End If

                ' View rows with Billstatus '2' in the tab 1 date range.
                If RadioButton12.Checked = True Then 'วางบิลภาษี ยกเลิก

                    Templatefile = myReportPath & "\Rep_billtaxdetailbycancel.mrt"

                    mySql = " Select *  From View_billtax "
                    mySql = mySql & " Where Days Between" & SeekDate(Txtdaybegin2.DateTime) & " And " & SeekDate(Txtdayend2.DateTime) & " "
                    mySql = mySql & " And Billstatus = '2' "

                    If ComboCardtype2.SelectedIndex > 0 Then
                        mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype2.Text, 1, 1) & "' "
                    End If

                    mySql = mySql & " Order By Days"

                    Tablename = "View_billtax"

                    Select Case myDatabasetype
                        Case 0
                            Myadapter = New OleDb.OleDbDataAdapter
                            Myadapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            Myadapter = New SqlClient.SqlDataAdapter
                            Myadapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            Myadapter = New MySqlDataAdapter
                            Myadapter.SelectCommand = New MySqlCommand(mySql, myConn)
                    End Select

                    myDa = New DataSet
                    Myadapter.Fill(myDa, Tablename)

                    If mChkprintdata = "P" Then
                        If myDa.Tables(Tablename).Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    myReport.Load(Templatefile)
                    myReport.Compile()
                    myReport("Companyname") = myCompanyName
                    myReport("Printname") = myUserName
                    myReport("ShowCondition") = LbBeginday2.Text & ": " & Txtdaybegin2.Text & "  " & LbEndday2.Text & ": " & Txtdayend2.Text
                    myReport.RegData(myDa)
                    If mChkprintdata = "P" Then
                        myReport.Show()
                    Else
                        myReport.Design()
                    End If
                End If

            End If

            ' This runs only when tab 2 is selected, and there TxtYear must hold a number, or
            ' CInt throws into the Catch. Years above 2500 are treated as Buddhist Era and
            ' shifted by 543, so 2567 becomes 2024. Years of 2500 and below are used as typed.
            If TabControl.SelectedIndex = 2 Then
                If CInt(TxtYear.Text) > 2500 Then
                    Myear = CInt(TxtYear.Text) - 543
                Else
                    Myear = CInt(TxtYear.Text)
                End If
            End If

            ' Tab 2 builds its tables in memory instead of binding one query result. A first query
            ' gives the column layout, then one row per month is added from aggregate queries.
            If TabControl.SelectedIndex = 2 Then

                If RadioButton13.Checked = True Then 'วิเคราะห์ภาษี
                    Templatefile = myReportPath & "\Rep_billtaxanalysisbyyear.mrt"

                    ' This query supplies the table's columns: Docno renamed to Months, plus the
                    ' three total columns, all with the column types of Billtaxhead. The filter
                    ' compares Docno with a fixed value, so only rows with that exact Docno come
                    ' back, and the twelve month rows added below follow them.
                    mySql = " Select Docno As Months,Totaltrade,Totaltax,Totalall  From Billtaxhead "
                    mySql = mySql & " Where Docno = 'XXXXBLANKXXXX' "

                    Tablename = "Billtaxhead"

                    Select Case myDatabasetype
                        Case 0
                            Myadapter = New OleDb.OleDbDataAdapter
                            Myadapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            Myadapter = New SqlClient.SqlDataAdapter
                            Myadapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            Myadapter = New MySqlDataAdapter
                            Myadapter.SelectCommand = New MySqlCommand(mySql, myConn)
                    End Select

                    myDa = New DataSet
                    ' After Fill, myDa holds a Billtaxhead table whose columns the month loop
                    ' writes into.
                    Myadapter.Fill(myDa, Tablename)

                    ' A new DataSet is made for each month, so each pass reads only its own
                    ' month's sums and never rows appended by an earlier Fill.
                    Dim myDs1 As DataSet
                    For Mmonth = 1 To 12
                        mySql = " Select Sum(Totaltrade) As Totaltrades,Sum(Totaltax) As Totaltaxs,Sum(Totalall) As Totalalls  From Billtaxhead "
                        ' With Mmonth 3 and Myear 2024, the clause reads Month(Days)= 3 And
                        ' Year(Days) =2024. Month and Year are functions of the database's SQL
                        ' dialect, and both numbers go straight into the text.
                        mySql = mySql & " Where Month(Days)= " & Mmonth & " And Year(Days) =" & Myear & " And Billstatus='1' " & " "
                        ' ComboCardtype3 follows the same rule as the other card type lists: index
                        ' 0 means no filter.
                        If ComboCardtype3.SelectedIndex > 0 Then
                            mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype3.Text, 1, 1) & "' "
                        End If

                        ' Tablename is set again to Billtaxhead, the table in myDa that receives
                        ' the month row.
                        Tablename = "Billtaxhead"

                        Select Case myDatabasetype
                            Case 0
                                Myadapter = New OleDb.OleDbDataAdapter
                                Myadapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                            Case 1
                                Myadapter = New SqlClient.SqlDataAdapter
                                Myadapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                            Case 2
                                Myadapter = New MySqlDataAdapter
                                Myadapter.SelectCommand = New MySqlCommand(mySql, myConn)
                        End Select

                        myDs1 = New DataSet
                        Myadapter.Fill(myDs1, "Billtaxhead")

                        ' The new row takes its columns from myDa's table. The Months column,
                        ' being Docno's column, stores the month number converted to that column's
                        ' type.
                        myRow = myDa.Tables(Tablename).NewRow
                        myRow("Months") = Mmonth
                        ' A SUM over no matching bills still returns one row holding NULL, so the
                        ' IsDBNull tests are what turn an empty month into 0.0. The outer Else
                        ' covers a result with no row at all.
                        If myDs1.Tables("Billtaxhead").Rows.Count > 0 Then
                            If IsDBNull(myDs1.Tables("Billtaxhead").Rows(0).Item("Totaltrades")) = False Then
                                ' Math.Round to two places rounds halfway values to the even
                                ' neighbour by default. The rounded sum is stored in Totaltrade.
                                myRow("Totaltrade") = Math.Round(myDs1.Tables("Billtaxhead").Rows(0).Item("Totaltrades"), 2)
                            Else
                                myRow("Totaltrade") = 0.0
                            End If
                            If IsDBNull(myDs1.Tables("Billtaxhead").Rows(0).Item("Totaltaxs")) = False Then
                                myRow("Totaltax") = Math.Round(myDs1.Tables("Billtaxhead").Rows(0).Item("Totaltaxs"), 2)
                            Else
                                myRow("Totaltax") = 0.0
                            End If
                            If IsDBNull(myDs1.Tables("Billtaxhead").Rows(0).Item("Totalalls")) = False Then
                                myRow("Totalall") = Math.Round(myDs1.Tables("Billtaxhead").Rows(0).Item("Totalalls"), 2)
                            Else
                                myRow("Totalall") = 0.0
                            End If
                        Else
                            ' With no result row, all three totals become 0.0 so that the month
                            ' still appears in the report.
                            myRow("Totaltrade") = 0.0
                            myRow("Totaltax") = 0.0
                            myRow("Totalall") = 0.0
                        End If
                        ' Rows are added in month order, so the table ends with twelve month rows
                        ' after any rows the layout query returned.
                        myDa.Tables(Tablename).Rows.Add(myRow)

                    Next

                    ' The loop above always adds twelve month rows, so preview goes on to the
                    ' report even when every total is zero.
                    If mChkprintdata = "P" Then
                        If myDa.Tables(Tablename).Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    myReport.Load(Templatefile)
                    myReport.Compile()
                    myReport("Companyname") = myCompanyName
                    myReport("Printname") = myUserName
                    ' The condition shows the year exactly as typed, so a Buddhist Era entry
                    ' appears unchanged although the queries used the converted year.
                    myReport("ShowCondition") = LbYear.Text & ": " & TxtYear.Text
                    myReport.RegData(myDa)
                    If mChkprintdata = "P" Then
                        myReport.Show()
                    Else
                        myReport.Design()
                    End If
                End If

                ' Pay type analysis: one row per month with twelve money columns, one for each pay
                ' type code from '01' to '12'. Each cell comes from its own SUM query, so a full
                ' run issues 144 queries.
                If RadioButton14.Checked = True Then 'วิเคราะห์ภาษี จำนวนเงิน

                    Templatefile = myReportPath & "\Rep_billtaxanalysisbypaytype.mrt"

                    ' Paymoney is selected twelve times under the names Paymoney1 to Paymoney12,
                    ' giving one column per pay type code with Paymoney's column type. Docno again
                    ' becomes Months.
                    mySql = " Select Docno As Months,Paymoney As Paymoney1, Paymoney As Paymoney2, Paymoney As Paymoney3,"
                    mySql = mySql & " Paymoney As Paymoney4, Paymoney As Paymoney5, Paymoney As Paymoney6, Paymoney As Paymoney7, "
                    mySql = mySql & " Paymoney As Paymoney8, Paymoney As Paymoney9, Paymoney As Paymoney10, Paymoney As Paymoney11, "
                    mySql = mySql & "  Paymoney As Paymoney12 From View_billtax "
                    mySql = mySql & " Where Docno = 'XXXXBLANKXXXX' "

                    ' The table is named Billtaxhead even though its columns come from
                    ' View_billtax. RegData exposes it to the template under this name.
                    Tablename = "Billtaxhead"

                    Select Case myDatabasetype
                        Case 0
                            Myadapter = New OleDb.OleDbDataAdapter
                            Myadapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            Myadapter = New SqlClient.SqlDataAdapter
                            Myadapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            Myadapter = New MySqlDataAdapter
                            Myadapter.SelectCommand = New MySqlCommand(mySql, myConn)
                    End Select

                    myDa = New DataSet
                    Myadapter.Fill(myDa, Tablename)

                    ' The row is created before its twelve queries, so each pay type result can be
                    ' written into it as it arrives.
                    For Mmonth = 1 To 12
                        myRow = myDa.Tables(Tablename).NewRow
                        myRow("Months") = Mmonth

                        ' The sum for pay type '01' in this month and year goes to Paymoney1. Each
                        ' code below goes to the column with the same number, so Paymoney5 of the
                        ' March row is the '05' total for March.
                        mySql = " Select Sum(Paymoney) As Paymoneys  From View_billtax "
                        mySql = mySql & " Where Month(Days)= " & Mmonth & " And Year(Days) =" & Myear & " And Billstatus='1' " & " "
                        mySql = mySql & " And Paytype='01' "
                        If ComboCardtype3.SelectedIndex > 0 Then
                            mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype3.Text, 1, 1) & "' "
                        End If

                        ' myCmd is reused for all twelve queries, with its text and connection set
                        ' again each time.
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        ' Read moves to the single aggregate row. A month with no '01' bills gives
                        ' a NULL sum, which becomes 0.0.
                        mySqldr.Read()
                        ' If no row came back, Paymoney1 is not written and keeps the new row's
                        ' default value.
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Paymoneys")) = False Then
                                myRow("Paymoney1") = Math.Round(mySqldr.Item("Paymoneys"), 2)
                            Else
                                myRow("Paymoney1") = 0.0
                            End If
                        End If
                        ' The reader is closed before the next ExecuteReader on the same
                        ' connection, because SqlClient without multiple active result sets, and
                        ' MySQL, allow only one open reader per connection.
                        mySqldr.Close()

                        mySql = " Select Sum(Paymoney) As Paymoneys  From View_billtax "
                        mySql = mySql & " Where Month(Days)= " & Mmonth & " And Year(Days) =" & Myear & " And Billstatus='1' " & " "
                        ' Pay type '02' fills Paymoney2, following the same read, null check and
                        ' close steps as above.
                        mySql = mySql & " And Paytype='02' "
                        If ComboCardtype3.SelectedIndex > 0 Then
                            mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype3.Text, 1, 1) & "' "
                        End If

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Paymoneys")) = False Then
                                myRow("Paymoney2") = Math.Round(mySqldr.Item("Paymoneys"), 2)
                            Else
                                myRow("Paymoney2") = 0.0
                            End If
                        End If
                        mySqldr.Close()

                        mySql = " Select Sum(Paymoney) As Paymoneys  From View_billtax "
                        mySql = mySql & " Where Month(Days)= " & Mmonth & " And Year(Days) =" & Myear & " And Billstatus='1' " & " "
                        ' Pay type '03' fills Paymoney3.
                        mySql = mySql & " And Paytype='03' "
                        If ComboCardtype3.SelectedIndex > 0 Then
                            mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype3.Text, 1, 1) & "' "
                        End If

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Paymoneys")) = False Then
                                myRow("Paymoney3") = Math.Round(mySqldr.Item("Paymoneys"), 2)
                            Else
                                myRow("Paymoney3") = 0.0
                            End If
                        End If
                        mySqldr.Close()

                        mySql = " Select Sum(Paymoney) As Paymoneys  From View_billtax "
                        mySql = mySql & " Where Month(Days)= " & Mmonth & " And Year(Days) =" & Myear & " And Billstatus='1' " & " "
                        ' Pay type '04' fills Paymoney4.
                        mySql = mySql & " And Paytype='04' "
                        If ComboCardtype3.SelectedIndex > 0 Then
                            mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype3.Text, 1, 1) & "' "
                        End If

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Paymoneys")) = False Then
                                myRow("Paymoney4") = Math.Round(mySqldr.Item("Paymoneys"), 2)
                            Else
                                myRow("Paymoney4") = 0.0
                            End If
                        End If
                        mySqldr.Close()

                        mySql = " Select Sum(Paymoney) As Paymoneys  From View_billtax "
                        mySql = mySql & " Where Month(Days)= " & Mmonth & " And Year(Days) =" & Myear & " And Billstatus='1' " & " "
                        ' Pay type '05' fills Paymoney5.
                        mySql = mySql & " And Paytype='05' "
                        If ComboCardtype3.SelectedIndex > 0 Then
                            mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype3.Text, 1, 1) & "' "
                        End If

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Paymoneys")) = False Then
                                myRow("Paymoney5") = Math.Round(mySqldr.Item("Paymoneys"), 2)
                            Else
                                myRow("Paymoney5") = 0.0
                            End If
                        End If
                        mySqldr.Close()

                        mySql = " Select Sum(Paymoney) As Paymoneys  From View_billtax "
                        mySql = mySql & " Where Month(Days)= " & Mmonth & " And Year(Days) =" & Myear & " And Billstatus='1' " & " "
                        ' Pay type '06' fills Paymoney6.
                        mySql = mySql & " And Paytype='06' "
                        If ComboCardtype3.SelectedIndex > 0 Then
                            mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype3.Text, 1, 1) & "' "
                        End If

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Paymoneys")) = False Then
                                myRow("Paymoney6") = Math.Round(mySqldr.Item("Paymoneys"), 2)
                            Else
                                myRow("Paymoney6") = 0.0
                            End If
                        End If
                        mySqldr.Close()

                        mySql = " Select Sum(Paymoney) As Paymoneys  From View_billtax "
                        mySql = mySql & " Where Month(Days)= " & Mmonth & " And Year(Days) =" & Myear & " And Billstatus='1' " & " "
                        ' Pay type '07' fills Paymoney7.
                        mySql = mySql & " And Paytype='07' "
                        If ComboCardtype3.SelectedIndex > 0 Then
                            mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype3.Text, 1, 1) & "' "
                        End If

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Paymoneys")) = False Then
                                myRow("Paymoney7") = Math.Round(mySqldr.Item("Paymoneys"), 2)
                            Else
                                myRow("Paymoney7") = 0.0
                            End If
                        End If
                        mySqldr.Close()

                        mySql = " Select Sum(Paymoney) As Paymoneys  From View_billtax "
                        mySql = mySql & " Where Month(Days)= " & Mmonth & " And Year(Days) =" & Myear & " And Billstatus='1' " & " "
                        ' Pay type '08' fills Paymoney8.
                        mySql = mySql & " And Paytype='08' "
                        If ComboCardtype3.SelectedIndex > 0 Then
                            mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype3.Text, 1, 1) & "' "
                        End If

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Paymoneys")) = False Then
                                myRow("Paymoney8") = Math.Round(mySqldr.Item("Paymoneys"), 2)
                            Else
                                myRow("Paymoney8") = 0.0
                            End If
                        End If
                        mySqldr.Close()

                        mySql = " Select Sum(Paymoney) As Paymoneys  From View_billtax "
                        mySql = mySql & " Where Month(Days)= " & Mmonth & " And Year(Days) =" & Myear & " And Billstatus='1' " & " "
                        ' Pay type '09' fills Paymoney9.
                        mySql = mySql & " And Paytype='09' "
                        If ComboCardtype3.SelectedIndex > 0 Then
                            mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype3.Text, 1, 1) & "' "
                        End If

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Paymoneys")) = False Then
                                myRow("Paymoney9") = Math.Round(mySqldr.Item("Paymoneys"), 2)
                            Else
                                myRow("Paymoney9") = 0.0
                            End If
                        End If
                        mySqldr.Close()

                        mySql = " Select Sum(Paymoney) As Paymoneys  From View_billtax "
                        mySql = mySql & " Where Month(Days)= " & Mmonth & " And Year(Days) =" & Myear & " And Billstatus='1' " & " "
                        ' Pay type '10' fills Paymoney10. The code is compared as text, so '10'
                        ' keeps its two characters.
                        mySql = mySql & " And Paytype='10' "
                        If ComboCardtype3.SelectedIndex > 0 Then
                            mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype3.Text, 1, 1) & "' "
                        End If

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Paymoneys")) = False Then
                                myRow("Paymoney10") = Math.Round(mySqldr.Item("Paymoneys"), 2)
                            Else
                                myRow("Paymoney10") = 0.0
                            End If
                        End If
                        mySqldr.Close()

                        mySql = " Select Sum(Paymoney) As Paymoneys  From View_billtax "
                        mySql = mySql & " Where Month(Days)= " & Mmonth & " And Year(Days) =" & Myear & " And Billstatus='1' " & " "
                        ' Pay type '11' fills Paymoney11.
                        mySql = mySql & " And Paytype='11' "
                        If ComboCardtype3.SelectedIndex > 0 Then
                            mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype3.Text, 1, 1) & "' "
                        End If

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Paymoneys")) = False Then
                                myRow("Paymoney11") = Math.Round(mySqldr.Item("Paymoneys"), 2)
                            Else
                                myRow("Paymoney11") = 0.0
                            End If
                        End If
                        mySqldr.Close()

                        mySql = " Select Sum(Paymoney) As Paymoneys  From View_billtax "
                        mySql = mySql & " Where Month(Days)= " & Mmonth & " And Year(Days) =" & Myear & " And Billstatus='1' " & " "
                        ' Pay type '12' fills Paymoney12, the last column of the row.
                        mySql = mySql & " And Paytype='12' "
                        If ComboCardtype3.SelectedIndex > 0 Then
                            mySql = mySql & " And Cardtype ='" & Mid(ComboCardtype3.Text, 1, 1) & "' "
                        End If

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Paymoneys")) = False Then
                                myRow("Paymoney12") = Math.Round(mySqldr.Item("Paymoneys"), 2)
                            Else
                                myRow("Paymoney12") = 0.0
                            End If
                        End If
                        ' This close is needed before the next month's first ExecuteReader, just
                        ' as it is between pay types.
                        mySqldr.Close()

                        ' The row is added only after all twelve pay type columns are written, so
                        ' the table gets twelve complete rows in month order.
                        myDa.Tables(Tablename).Rows.Add(myRow)

                    Next

                    ' Each pass of the loop adds one row, so preview continues to the report here
                    ' as it does for the year analysis.
                    If mChkprintdata = "P" Then
                        If myDa.Tables(Tablename).Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    myReport.Load(Templatefile)
                    myReport.Compile()
                    myReport("Companyname") = myCompanyName
                    myReport("Printname") = myUserName
                    ' As in the year analysis, the year is shown as typed, not as converted.
                    myReport("ShowCondition") = LbYear.Text & ": " & TxtYear.Text
                    myReport.RegData(myDa)
                    If mChkprintdata = "P" Then
                        myReport.Show()
                    Else
                        myReport.Design()
                    End If
                End If

            End If

            ' Closes the connection once the chosen branches have finished. Finally closes it
            ' again, which has no effect on a closed connection.
            myConn.Close()

        Catch ex As Exception
            ' Any exception ends here with mErrorMsg followed by the exception text. Causes
            ' include the connection, a query, CInt on TxtYear, or loading or compiling a
            ' template.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Runs after the Catch and after every Exit Sub inside the Try, so the cursor is reset
            ' and the connection closed in each case.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
End Class
