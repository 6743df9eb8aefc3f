Partial Public Class Frm_repbill
    Inherits System.Windows.Forms.Form

#Region "Function"

    ''' <summary>
    ''' Builds one billing report and either previews it (mChkprintdata "P", via Show) or opens it
    ''' in the designer (any other value). The selected tab picks the group: 0 for bill and payment
    ''' lists, 1 for detail lists from View_bill, 2 for monthly analyses of one year. The checked
    ''' option within the tab picks the query, the .mrt template and the filter text printed on the
    ''' report.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' Preview needs mCanprint and design needs mCandesign. A value of "N" ends the call before
        ' any connection is opened.
        If mChkprintdata = "P" Then
            ' Only the exact string "P" counts as preview. "D" or any other value takes the design
            ' path and is checked against mCandesign instead. Each permission flag is compared
            ' only with "N", so any other value lets the action go ahead, not just a "Y".
            If mCanprint = "N" Then Exit Sub
        Else
            ' These two exits sit before the Try, so the Finally block does not run for them.
            ' Nothing needs undoing at that point, because the cursor and the connection are first
            ' touched further down.
            If mCandesign = "N" Then Exit Sub
        End If

        ' A new connection of the configured type is created on every call. The adapters and
        ' commands below are built with the same type switch, so myDatabasetype has to be 0, 1 or
        ' 2 for them to match.
        Select Case myDatabasetype
            ' Case 0 is the OleDb provider, whose commands bind parameters by position. Cases 1
            ' and 2 bind them by name. Every adapter switch later in the method uses the same
            ' three numbers, so a further provider would have to be added to each of those
            ' switches as well as here.
            Case 0 : myConn = New OleDb.OleDbConnection
            Case 1 : myConn = New SqlClient.SqlConnection
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        ' One report object serves whichever option runs, and each branch loads its own template
        ' into it.
        Dim mReport As New Stimulsoft.Report.StiReport
        ' mSql is reused for every query built in this call, including the extra lookups in the
        ' contract-payment report and the specific report. Each query therefore starts with a
        ' plain assignment, which throws away the text of the one before it.
        Dim mSql As String = ""
        ' The Try starts after the permission checks and the connection setup. An error while
        ' opening, querying, loading or compiling is shown by the Catch, and the Finally then
        ' restores the cursor and closes the connection.
        Try
            ' The wait cursor is reset in Finally and before each early exit.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' An open connection is closed first because ADO.NET does not accept a new
                ' connection string on an open connection.
                If .State = ConnectionState.Open Then .Close()
                ' Each provider reads its own connection-string keywords, so myStrConn must be
                ' written for the provider that myDatabasetype chose above. A string written for
                ' one provider is generally rejected or misread by another.
                .ConnectionString = myStrConn
                ' The connection is opened before any tab or option is looked at. A connection
                ' failure is therefore reported through the Catch even when no option is checked,
                ' and no report is built.
                .Open()
            End With

            ' Only one tab's branch runs. Within it, each option is tested on its own.
            If TabControl.SelectedIndex = 0 Then

                '-------------------------------------------------------------------------------------
                If RadioButton1.Checked = True Then
                    ' Each checked option on the first tab runs its own block down to its End If.
                    ' The blocks are separate If statements rather than an ElseIf chain. If two
                    ' options were checked at once, both reports would be built in turn on the
                    ' same report object, and the second would load its template over the first.
                    mSql = " Select * From Billhead "
                    ' SeekDate's result is joined straight after Between with no space, so it has
                    ' to begin with a character that separates it from the keyword. Both date
                    ' bounds are inclusive.
                    mSql += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & " "
                    ' Index 0 of the card-type list adds no condition and so covers every card
                    ' type. Any other choice filters on the first character of the item text, so
                    ' items must begin with their one-character code.
                    If ComboCardtype.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    ' Only bills with Billstatus '1' are listed. The cancelled reports select '2'
                    ' instead.
                    mSql += " And Billstatus ='1' "
                    ' Days is both the filter and the sort key here, so the rows reach the
                    ' template in date order, from the first day of the range to the last.
                    mSql += " Order By Days"

                    ' Each option builds a new adapter and command from the provider's own
                    ' classes, because a command has to match its connection type: an OleDb
                    ' command cannot run on a SqlClient connection. myAdapter is a shared field,
                    ' so after the call it still holds the last adapter built here.
                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    ' The DataSet is declared inside this block, so each report starts from a
                    ' fresh, empty one. Rows fetched for another option can never reach this
                    ' template.
                    Dim mDtfind As New DataSet
                    ' Fill uses this table name, and RegData registers the DataSet's tables under
                    ' their names, so the name has to match the data source named in the template.
                    myAdapter.Fill(mDtfind, "Billhead")

                    ' The empty-result check applies only to preview. The designer still opens on
                    ' an empty DataSet, so the layout can be edited without matching data.
                    If mChkprintdata = "P" Then
                        ' Fill adds the named table even when the query returns no rows. The
                        ' lookup by name therefore succeeds, and only the row count decides
                        ' whether the preview goes ahead.
                        If mDtfind.Tables("Billhead").Rows.Count = 0 Then
                            ' The cursor is reset here rather than left to Finally, because
                            ' Finally runs only after the user closes the message box. Without
                            ' this line the box would appear under the wait cursor.
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            ' The connection is closed before leaving. The Finally block closes it
                            ' again, which has no effect on a closed connection.
                            myConn.Close()
                            ' Leaving here ends the whole call. No template is loaded, and the
                            ' report object created at the top is discarded unused.
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbyday.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    ' Load reads the template from myReportPath joined to a fixed file name with a
                    ' backslash. If the file cannot be read, the exception goes to the Catch
                    ' before any variable is set or any window opens.
                    mReport.Load(mFileReport)
                    ' Variables are set after Compile so the values go to the compiled report that
                    ' Show and Design use. RegData then supplies the rows.
                    mReport.Compile()
                    ' Showcondition prints the filter values as they appear on screen, so the
                    ' printout shows what produced it. The card-type part shows the combo text
                    ' even when index 0 applied no filter.
                    mReport("Showcondition") = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & TxtDayend.Text & "  " & LbCardtype.Text & ": " & ComboCardtype.Text
                    ' Companyname, Companytel and Printname carry the same three values on every
                    ' report in this method. They come from shared fields, not from the query or
                    ' the form's filters, so they do not change with the option chosen.
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    ' Showtitle is the checked option's own caption. Changing the radio button's
                    ' text therefore also changes the title printed on the report.
                    mReport("Showtitle") = RadioButton1.Text
                    ' RegData is called after the variables and just before Show or Design, so the
                    ' report gets its rows once everything else on it has been set.
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        ' Show opens a preview of the compiled report, filled from the registered
                        ' DataSet and carrying the variables set above.
                        mReport.Show()
                    Else
                        ' Design opens the designer on the same report, already compiled and
                        ' holding the variables and the data. The layout can therefore be edited
                        ' against the rows the current filters select.
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton2.Checked = True Then
                    ' The reference-number report has the same shape as the date report, but its
                    ' range comes from the two code boxes instead of the date pickers. Rows are
                    ' still sorted by Days, not by RefNo, so bills inside the code range appear in
                    ' date order.
                    mSql = " Select * From Billhead "
                    ' SqlClient and MySQL bind these parameters by name, but OleDb binds them by
                    ' position. The AddWithValue calls below must therefore follow the order of
                    ' the placeholders in the text.
                    mSql += " Where RefNo Between @Codebegin And @Codeend "
                    ' The card type uses the same one-character test as the date report, and index
                    ' 0 again skips it.
                    If ComboCardtype.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    mSql += " And Billstatus ='1' "
                    ' The sort is by Days even though the filter is on RefNo. A bill numbered
                    ' early in the range but dated late therefore appears near the end.
                    mSql += " Order By Days"

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    ' Both bounds are sent as the raw TextBox strings, so an empty box is sent as
                    ' an empty string. Between includes both ends.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Codebegin", TxtCodebegin.Text)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Codeend", TxtCodeend.Text)
                    Dim mDtfind As New DataSet
                    ' The table is named Billhead again, the same as in the date report, so this
                    ' template's data source must use that name too.
                    myAdapter.Fill(mDtfind, "Billhead")

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("Billhead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbyrefno.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' The printed condition shows the code labels and boxes instead of the dates,
                    ' because no date filter applies to this report.
                    mReport("Showcondition") = LbCodebegin.Text & ": " & TxtCodebegin.Text & "  " & LbCodeend.Text & ": " & TxtCodeend.Text & "  " & LbCardtype.Text & ": " & ComboCardtype.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton2.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton3.Checked = True Then
                    ' The tax-type report uses the same date range as the first report. It then
                    ' adds the tax-type test and, when a card type is chosen, the card-type test.
                    mSql = " Select * From Billhead "
                    mSql += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & " "
                    ' No index check is made here, so the first character of whatever tax type is
                    ' selected is always applied. Unlike the card type, no choice skips this
                    ' filter.
                    mSql += " And Taxtype ='" & Mid(ComboTaxtype.Text, 1, 1) & "' "
                    ' The card-type test is still optional here, so this report can be narrowed by
                    ' tax type alone or by tax type and card type together.
                    If ComboCardtype.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    mSql += " And Billstatus ='1' "
                    mSql += " Order By Days "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    Dim mDtfind As New DataSet
                    ' The rows fill a Billhead table, the name the tax-type template has to use
                    ' for its data source.
                    myAdapter.Fill(mDtfind, "Billhead")

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("Billhead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbytaxtype.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' The condition lists four filters, the dates, the tax type and the card type,
                    ' in the same order the query applies them.
                    mReport("Showcondition") = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & TxtDayend.Text & " " & LbTaxtype.Text & ": " & ComboTaxtype.Text & "  " & LbCardtype.Text & ": " & ComboCardtype.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton3.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton4.Checked = True Then
                    ' The receivable-type report mirrors the tax-type report. Artype and
                    ' ComboArtype take the place of Taxtype and ComboTaxtype, and it has its own
                    ' template.
                    mSql = " Select *  From Billhead "
                    mSql += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & " "
                    ' The receivable type follows the same rule: the first character of the
                    ' selected item is always applied.
                    mSql += " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    ' As in the reports before it, the card-type test comes after the type test
                    ' and is skipped for the first entry of the list.
                    If ComboCardtype.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    mSql += " And Billstatus ='1' "
                    mSql += " Order By Days "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    Dim mDtfind As New DataSet
                    myAdapter.Fill(mDtfind, "Billhead")

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("Billhead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbyartype.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' LbArtype and ComboArtype put the receivable type into the printed filter,
                    ' between the dates and the card type.
                    mReport("Showcondition") = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & TxtDayend.Text & " " & LbArtype.Text & ": " & ComboArtype.Text & "  " & LbCardtype.Text & ": " & ComboCardtype.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton4.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton5.Checked = True Then
                    ' ShowData runs before the query. The Showcondition line further down prints
                    ' mDes next to the user code.
                    Call ShowData(TxtCodebegin.Text)
                    ' This report lists one user's active bills within the date range. The user
                    ' code comes from TxtCodebegin, the same box the range reports use as their
                    ' start code, and TxtCodeend is not read.
                    mSql = " Select *  From Billhead "
                    mSql += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & " "
                    ' The user code is bound under the same @Codebegin name the range reports use,
                    ' and only that one parameter is added.
                    mSql += " And Usercode =@Codebegin "
                    ' The optional card-type test narrows the user's bills further, and index 0
                    ' again leaves it out.
                    If ComboCardtype.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    mSql += " And Billstatus ='1' "
                    mSql += " Order By Days "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    ' Only @Codebegin is added, and it appears once in the text. Under OleDb the
                    ' single value is bound by position, so it still lines up with the single
                    ' placeholder.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Codebegin", TxtCodebegin.Text)
                    Dim mDtfind As New DataSet
                    myAdapter.Fill(mDtfind, "Billhead")

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("Billhead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbyusercode.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' The user code and mDes are joined by " : " here, while the contract report
                    ' joins them with " - ".
                    mReport("Showcondition") = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & TxtDayend.Text & " " & LbPerson.Text & ": " & TxtCodebegin.Text & " : " & mDes & "  " & LbCardtype.Text & ": " & ComboCardtype.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton5.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton6.Checked = True Then
                    ' ShowData is given the contract number typed in TxtCodebegin before the query
                    ' runs, as in the user-code report.
                    Call ShowData(TxtCodebegin.Text)
                    ' Contractno is selected a second time under the name ARCardtype, so this
                    ' DataSet carries an ARCardtype column holding the contract number.
                    mSql = " Select Billhead.* , Contractno As ARCardtype From Billhead "
                    mSql += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & " "
                    ' The contract number is bound through @Codebegin, so the same one-parameter
                    ' rule as in the user-code report applies. For example, TxtCodebegin holding a
                    ' contract number lists only that contract's active bills in the date range.
                    mSql += " And Contractno =@Codebegin "
                    If ComboCardtype.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    mSql += " And Billstatus ='1' "
                    mSql += " Order By Days "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Codebegin", TxtCodebegin.Text)
                    Dim mDtfind As New DataSet
                    ' The DataSet table is named Billhead even though the query adds the
                    ' ARCardtype column. The template sees that column as part of the Billhead
                    ' source.
                    myAdapter.Fill(mDtfind, "Billhead")

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("Billhead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbycontract.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' The condition prints the contract number and mDes joined by " - ", followed
                    ' by the card type.
                    mReport("Showcondition") = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & TxtDayend.Text & " " & LbContract.Text & ": " & TxtCodebegin.Text & " - " & mDes & "  " & LbCardtype.Text & ": " & ComboCardtype.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton6.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton7.Checked = True Then
                    ' The document-number report reads the same TxtCodebegin and TxtCodeend boxes
                    ' as the reference-number report, but tests Docno.
                    mSql = " Select *  From Billhead "
                    ' No Billstatus condition applies here, so bills of every status in the
                    ' document-number range are listed. They are ordered by Docno rather than by
                    ' date.
                    mSql += " Where Docno Between @Codebegin And @Codeend "
                    ' The card-type test is the only narrowing besides the document range, because
                    ' this report has no status test.
                    If ComboCardtype.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    mSql += " Order By Docno "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    ' The start and end document numbers are bound as @Codebegin then @Codeend,
                    ' the same order they take in the text, which OleDb's positional binding
                    ' depends on.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Codebegin", TxtCodebegin.Text)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Codeend", TxtCodeend.Text)
                    Dim mDtfind As New DataSet
                    myAdapter.Fill(mDtfind, "Billhead")

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("Billhead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbydocno.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' The printed condition shows only the code range and the card type. Nothing
                    ' on it says that bills of every status are included.
                    mReport("Showcondition") = LbCodebegin.Text & ": " & TxtCodebegin.Text & "  " & LbCodeend.Text & ": " & TxtCodeend.Text & "  " & LbCardtype.Text & ": " & ComboCardtype.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton7.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton8.Checked = True Then
                    ' This report reads View_bill and fills a table of that name, and the
                    ' not-found check below tests the same name.
                    mSql = " Select *  From View_bill "
                    ' The date bounds are joined as in the Billhead date reports, with no space
                    ' written after Between.
                    mSql += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & " "
                    ' Pay type codes are two characters, so the first two characters of the item
                    ' text are used. An item starting "01" filters on Paytype '01'.
                    mSql += " And Paytype ='" & Mid(ComboPaytype.Text, 1, 2) & "' "
                    ' The optional card-type test follows the pay-type test, which takes two
                    ' characters where the card type takes one.
                    If ComboCardtype.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    mSql += " And Billstatus ='1' "
                    mSql += " Order By Days "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    Dim mDtfind As New DataSet
                    ' The rows fill a table named View_bill rather than Billhead, so this
                    ' template's data source has to use that name.
                    myAdapter.Fill(mDtfind, "View_bill")
                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("View_bill").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbypaytype.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' The card-type filter is applied above but does not appear in this printed
                    ' condition.
                    mReport("Showcondition") = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & TxtDayend.Text & " " & LbPaytype.Text & ": " & ComboPaytype.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton8.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton9.Checked = True Then
                    ' The cancelled-bill report reads Billhead over the date range, but with
                    ' status '2'. Apart from that, its query matches the date report.
                    mSql = " Select *  From Billhead "
                    ' A space follows Between here, unlike the earlier date reports. SQL ignores
                    ' extra whitespace, so this does not change the date test.
                    mSql += " Where Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & " "
                    ' Status '2' selects the cancelled bills, whereas the other date reports on
                    ' this tab use '1'.
                    mSql += " And Billstatus ='2' "
                    ' The card-type test comes after the status test here. The order of the And
                    ' terms does not change which rows match.
                    If ComboCardtype.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    mSql += " Order By Days "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    Dim mDtfind As New DataSet
                    myAdapter.Fill(mDtfind, "Billhead")

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("Billhead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbycancel.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' The printed condition has no status part. Only the option caption passed as
                    ' Showtitle marks the list as cancelled bills.
                    mReport("Showcondition") = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & TxtDayend.Text & "  " & LbCardtype.Text & ": " & ComboCardtype.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton9.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton10.Checked = True Then

                    ' Totalamount, Totalreduce, Totalamountall, Totalreduceall, Reduceclose and
                    ' Reducecloseall are not payment totals in the result. Sum(Paymoney) only
                    ' creates decimal columns under those names, and the loop below overwrites
                    ' them with Billhead totals. Grouping by Contractno, Artitle, Arname and
                    ' Paytype gives one row per contract and pay type.
                    mSql = " Select Contractno, Artitle,Arname,Paytype,Sum(Paymoney) As Paymoneys, Sum(Loan_paymoney) As Loan_paymoneys,"
                    mSql += " Sum(Paymoney) As Totalamount, Sum(Paymoney) As Totalreduce,Sum(Paymoney) As Totalamountall, Sum(Paymoney) As Totalreduceall,"
                    mSql += " Sum(Paymoney) As Reduceclose,Sum(Paymoney) As Reducecloseall,Sum(Interres_paymoney) As Interres_paymoneys, Sum(Vat_paymoney) As Vat_paymoneys "
                    mSql += " From View_bill "
                    ' This grouped query uses the first tab's date range, status '1' and the
                    ' optional card type. The Billhead lookups below repeat the same three
                    ' filters, so both sides cover the same bills.
                    mSql += " Where Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & " "
                    mSql += " And Billstatus ='1' "
                    If ComboCardtype.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    ' Every column outside the Sum calls appears in Group By, as SQL requires, so
                    ' a column added to the select list must be added here too. A contract paid
                    ' under two pay types yields two rows.
                    mSql += " Group By Contractno, Artitle, Arname,Paytype"
                    ' Sorting by Contractno keeps each contract's pay-type rows next to each other
                    ' in the report.
                    mSql += " Order By Contractno "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    Dim mDtfind As New DataSet
                    ' The grouped result is stored as a table named View_bill, the name the
                    ' template binds to, even though each row is a total rather than a bill.
                    myAdapter.Fill(mDtfind, "View_bill")

                    ' These are grand totals for the whole date range and card type. They stay 0
                    ' when the sums come back NULL.
                    Dim mTotalamount As Decimal = 0, mTotalreduce As Decimal = 0, mReduceclose As Decimal = 0

                    '-- หาค่าต่าง ๆ
                    mSql = "Select Sum(Totalreduce) As Totalreduces,Sum(Reduceclose) As Reducecloses,"
                    mSql += " Sum(Totalamount) As Totalamounts From Billhead "
                    mSql += " Where Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & " "
                    If ComboCardtype.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    mSql += " And Billstatus ='1' "
                    ' myCmd is a shared command, so its text and connection are set again for this
                    ' lookup. This text has no parameters.
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        ' A Sum without Group By returns exactly one row even when no bill
                        ' matches, so Read succeeds. The DBNull checks are what keep the totals at
                        ' 0 in that case.
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' Each item comes back as an Object, and the assignment converts it to
                        ' Decimal.
                        If Not IsDBNull(mySqldr.Item("Totalreduces")) Then mTotalreduce = mySqldr.Item("Totalreduces")
                        If Not IsDBNull(mySqldr.Item("Reducecloses")) Then mReduceclose = mySqldr.Item("Reducecloses")
                        If Not IsDBNull(mySqldr.Item("Totalamounts")) Then mTotalamount = mySqldr.Item("Totalamounts")
                    End If
                    ' The reader is closed before the adapter below runs on the same connection,
                    ' because a connection with an open reader cannot serve another command.
                    mySqldr.Close()

                    '-------------------------
                    mSql = " Select Contractno, Sum(Totalreduce) As Totalreduces,Sum(Reduceclose) As Reducecloses,"
                    mSql += " Sum(Totalamount) As Totalamounts "
                    mSql += " From Billhead "
                    mSql += " Where Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & " "
                    If ComboCardtype.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    ' The status and card filters match the grand-total lookup above, so the
                    ' per-contract totals add up to those grand totals.
                    mSql += " And Billstatus ='1' "
                    mSql += " Group By Contractno  "
                    mSql += " Order By Contractno "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    Dim mDtfind2 As New DataSet
                    ' The contract totals go into a second DataSet so they stay apart from
                    ' mDtfind, the DataSet later registered with the report.
                    myAdapter.Fill(mDtfind2, "Billhead")

                    ' Every View_bill row is compared with every contract total, so the work grows
                    ' with the product of the two row counts. The three grand-total columns are
                    ' written inside this inner loop on every pass, always with the same values.
                    ' If the contract query returns no rows, they keep the first query's
                    ' Sum(Paymoney).
                    For I As Integer = 0 To mDtfind2.Tables("Billhead").Rows.Count - 1
                        ' The outer loop walks the contracts and the inner loop walks the payment
                        ' rows, so each payment row is visited once for every contract.
                        For J As Integer = 0 To mDtfind.Tables("View_bill").Rows.Count - 1
                            ' A View_bill row with no matching Billhead contract keeps the first
                            ' query's Sum(Paymoney) in Totalamount, Totalreduce and Reduceclose.
                            If mDtfind2.Tables("Billhead").Rows(I)("Contractno") = mDtfind.Tables("View_bill").Rows(J)("Contractno") Then
                                ' For example, a contract with payment rows for pay types 01 and
                                ' 02 gets the same Reduceclose, Totalreduce and Totalamount in
                                ' both rows. These totals are per contract, while the rows are per
                                ' contract and pay type.
                                If Not IsDBNull(mDtfind2.Tables("Billhead").Rows(I)("Reducecloses")) Then mDtfind.Tables("View_bill").Rows(J)("Reduceclose") = mDtfind2.Tables("Billhead").Rows(I)("Reducecloses")
                                If Not IsDBNull(mDtfind2.Tables("Billhead").Rows(I)("Totalreduces")) Then mDtfind.Tables("View_bill").Rows(J)("Totalreduce") = mDtfind2.Tables("Billhead").Rows(I)("Totalreduces")
                                If Not IsDBNull(mDtfind2.Tables("Billhead").Rows(I)("Totalamounts")) Then mDtfind.Tables("View_bill").Rows(J)("Totalamount") = mDtfind2.Tables("Billhead").Rows(I)("Totalamounts")
                            End If
                            mDtfind.Tables("View_bill").Rows(J)("Reducecloseall") = mReduceclose
                            mDtfind.Tables("View_bill").Rows(J)("Totalreduceall") = mTotalreduce
                            mDtfind.Tables("View_bill").Rows(J)("Totalamountall") = mTotalamount
                        Next
                    Next

                    '------------------------------------
                    If mChkprintdata = "P" Then
                        ' Zero rows here means the first grouped query matched nothing. The
                        ' contract totals play no part in this test.
                        If mDtfind.Tables("View_bill").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billallbycontractpay.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' The printed condition shows the dates and the card type, the three filters
                    ' shared by all the queries in this report.
                    mReport("Showcondition") = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & TxtDayend.Text & "  " & LbCardtype.Text & ": " & ComboCardtype.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton10.Text
                    ' Only mDtfind is registered. mDtfind2 was used only to fill the per-contract
                    ' columns and never reaches the template.
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton11.Checked = True Then
                    ' The payment-method report reads View_billpay, the only list on the first tab
                    ' built from that source, and fills a table of the same name.
                    mSql = " Select *  From View_billpay "
                    mSql += " Where Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & " "
                    ' The payment method is matched on one character, unlike Paytype, which uses
                    ' two.
                    mSql += " And Payby ='" & Mid(ComboPayby.Text, 1, 1) & "' "
                    ' The optional card-type test follows the payment-method test, and index 0 of
                    ' ComboCardtype leaves it out.
                    If ComboCardtype.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    mSql += " And Billstatus ='1' "
                    mSql += " Order By Days "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    Dim mDtfind As New DataSet
                    ' The table is named View_billpay, so the template's data source and the
                    ' not-found check below use that name.
                    myAdapter.Fill(mDtfind, "View_billpay")
                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("View_billpay").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billpaybypay.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    mReport("Showcondition") = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & TxtDayend.Text & " " & LbPayby.Text & ": " & ComboPayby.Text & "  " & LbCardtype.Text & ": " & ComboCardtype.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton11.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton12.Checked = True Then
                    Call ShowData(TxtCodebegin.Text)
                    ' The result is one row per payment method with its total for the user and
                    ' date range, ordered by Payby.
                    mSql = " Select  Payby, Sum(Paybymoney) As Paybymoneys "
                    ' The totals come from View_billpay, so they are sums of Paybymoney per
                    ' payment method, not of bill amounts.
                    mSql += " From View_billpay "
                    mSql += " Where Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & " "
                    mSql += " And Usercode =@Codebegin "
                    If ComboCardtype.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                    mSql += " And Billstatus ='1' "
                    ' Payby is the only column outside the Sum, so it is the only Group By column.
                    ' A user who took payments by three methods in the range gets three rows.
                    mSql += " Group By Payby "
                    mSql += " Order By Payby "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    ' The user code is the only parameter and appears once, so the provider's
                    ' binding style does not matter here.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Codebegin", TxtCodebegin.Text)
                    Dim mDtfind As New DataSet
                    myAdapter.Fill(mDtfind, "View_billpay")
                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("View_billpay").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billpaybyuser.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' Unlike the other user reports, this condition prints the user code without
                    ' mDes.
                    mReport("Showcondition") = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & TxtDayend.Text & " " & LbPerson.Text & ": " & TxtCodebegin.Text & "  " & LbCardtype.Text & ": " & ComboCardtype.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton12.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If

            '************************************************************************************
            ElseIf TabControl.SelectedIndex = 1 Then

                ' The detail reports mirror the first tab but read View_bill and take their
                ' filters from the second set of controls, whose names end in 2.
                If RadioButton13.Checked = True Then
                    ' The first detail report lists View_bill rows over the second tab's date
                    ' range, sorted by Days, and keeps only status '1'.
                    mSql = " Select * From View_bill "
                    mSql += " Where Days Between" & SeekDate(TxtDaybegin2.DateTime) & " And " & SeekDate(TxtDayend2.DateTime) & " "
                    ' The first entry of ComboCardtype2 skips the card test, by the same index-0
                    ' rule as on the first tab.
                    If ComboCardtype2.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype2.Text, 1, 1) & "' "
                    mSql += " And Billstatus ='1' "
                    mSql += " Order By Days"

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    Dim mDtfind As New DataSet
                    ' The rows fill a View_bill table, the name this detail template binds to.
                    myAdapter.Fill(mDtfind, "View_bill")

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("View_bill").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbydetailday.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' Only the second tab's labels and values are printed, matching the controls
                    ' the query used.
                    mReport("Showcondition") = LbDaybegin2.Text & ": " & TxtDaybegin2.Text & "  " & LbDayend2.Text & ": " & TxtDayend2.Text & "  " & LbCardtype2.Text & ": " & ComboCardtype2.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton13.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton14.Checked = True Then
                    ' The detail reference-number report reads View_bill with the second tab's
                    ' code boxes, and still sorts by Days.
                    mSql = " Select * From View_bill "
                    ' The reference range is inclusive and uses the second tab's code boxes, bound
                    ' below in placeholder order.
                    mSql += " Where RefNo Between @Codebegin And @Codeend "
                    ' Billstatus comes before the card test here, the reverse of the first tab.
                    ' The rows matched are the same.
                    mSql += " And Billstatus ='1' "
                    If ComboCardtype2.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype2.Text, 1, 1) & "' "
                    mSql += " Order By Days"

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    ' The second tab's code boxes supply both bounds, bound in the order of the
                    ' placeholders.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Codebegin", TxtCodebegin2.Text)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Codeend", TxtCodeend2.Text)
                    Dim mDtfind As New DataSet
                    myAdapter.Fill(mDtfind, "View_bill")

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("View_bill").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbydetailrefno.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    mReport("Showcondition") = LbCodebegin2.Text & ": " & TxtCodebegin2.Text & "  " & LbCodeend2.Text & ": " & TxtCodeend2.Text & "  " & LbCardtype2.Text & ": " & ComboCardtype2.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton14.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton15.Checked = True Then
                    ' The detail tax-type report combines the second tab's dates, the tax type and
                    ' the optional card type over View_bill.
                    mSql = " Select * From View_bill "
                    mSql += " Where Days Between" & SeekDate(TxtDaybegin2.DateTime) & " And " & SeekDate(TxtDayend2.DateTime) & " "
                    ' The first character of ComboTaxtype2 is always applied, with no index check,
                    ' as on the first tab.
                    mSql += " And Taxtype ='" & Mid(ComboTaxtype2.Text, 1, 1) & "' "
                    mSql += " And Billstatus ='1' "
                    If ComboCardtype2.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype2.Text, 1, 1) & "' "
                    mSql += " Order By Days "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    Dim mDtfind As New DataSet
                    myAdapter.Fill(mDtfind, "View_bill")

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("View_bill").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbydetailtaxtype.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    mReport("Showcondition") = LbDaybegin2.Text & ": " & TxtDaybegin2.Text & "  " & LbDayend2.Text & ": " & TxtDayend2.Text & " " & LbTaxtype2.Text & ": " & ComboTaxtype2.Text & "  " & LbCardtype2.Text & ": " & ComboCardtype2.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton15.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton16.Checked = True Then
                    mSql = " Select *  From View_bill "
                    mSql += " Where Days Between" & SeekDate(TxtDaybegin2.DateTime) & " And " & SeekDate(TxtDayend2.DateTime) & " "
                    ' The receivable type from ComboArtype2 is always applied from its first
                    ' character.
                    mSql += " And Artype ='" & Mid(ComboArtype2.Text, 1, 1) & "' "
                    mSql += " And Billstatus ='1' "
                    If ComboCardtype2.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype2.Text, 1, 1) & "' "
                    mSql += " Order By Days "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    Dim mDtfind As New DataSet
                    myAdapter.Fill(mDtfind, "View_bill")
                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("View_bill").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbydetailartype.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' The printed condition takes the second tab's labels for the dates, the
                    ' receivable type and the card type.
                    mReport("Showcondition") = LbDaybegin2.Text & ": " & TxtDaybegin2.Text & "  " & LbDayend2.Text & ": " & TxtDayend2.Text & " " & LbArtype2.Text & ": " & ComboArtype2.Text & "  " & LbCardtype2.Text & ": " & ComboCardtype2.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton16.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton17.Checked = True Then
                    ' ShowData is given the second tab's code box here, not the first tab's.
                    Call ShowData(TxtCodebegin2.Text)
                    mSql = " Select *  From View_bill "
                    mSql += " Where Days Between" & SeekDate(TxtDaybegin2.DateTime) & " And " & SeekDate(TxtDayend2.DateTime) & " "
                    mSql += " And Usercode =@Codebegin "
                    mSql += " And Billstatus ='1' "
                    If ComboCardtype2.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype2.Text, 1, 1) & "' "
                    mSql += " Order By Days "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    ' The user code from TxtCodebegin2 is the only parameter, bound under
                    ' @Codebegin.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Codebegin", TxtCodebegin2.Text)
                    Dim mDtfind As New DataSet
                    myAdapter.Fill(mDtfind, "View_bill")

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("View_bill").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbydetailusercode.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' The user code and mDes are joined by " : ", as in the first tab's user
                    ' report.
                    mReport("Showcondition") = LbDaybegin2.Text & ": " & TxtDaybegin2.Text & "  " & LbDayend2.Text & ": " & TxtDayend2.Text & " " & LbPerson2.Text & ": " & TxtCodebegin2.Text & " : " & mDes & "  " & LbCardtype2.Text & ": " & ComboCardtype2.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton17.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton18.Checked = True Then
                    Call ShowData(TxtCodebegin2.Text)
                    ' Contractno is repeated under the name ARCardtype, as in the first tab's
                    ' contract report, so the template sees that column holding the contract
                    ' number.
                    mSql = " Select View_bill.* , Contractno As ARCardtype From View_bill "
                    mSql += " Where Days Between" & SeekDate(TxtDaybegin2.DateTime) & " And " & SeekDate(TxtDayend2.DateTime) & " "
                    mSql += " And Contractno =@Codebegin "
                    mSql += " And Billstatus ='1' "
                    If ComboCardtype2.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype2.Text, 1, 1) & "' "
                    mSql += " Order By Days "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    ' The contract number typed in TxtCodebegin2 is bound as the single parameter.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Codebegin", TxtCodebegin2.Text)
                    Dim mDtfind As New DataSet
                    myAdapter.Fill(mDtfind, "View_bill")

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("View_bill").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbydetailcontract.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    mReport("Showcondition") = LbDaybegin2.Text & ": " & TxtDaybegin2.Text & "  " & LbDayend2.Text & ": " & TxtDayend2.Text & " " & LbContract2.Text & ": " & TxtCodebegin2.Text & " - " & mDes & "  " & LbCardtype2.Text & ": " & ComboCardtype2.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton18.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton19.Checked = True Then
                    ' The detail document-number report reads View_bill over the second tab's code
                    ' range.
                    mSql = " Select *  From View_bill "
                    ' As on the first tab, the document-number report has no Billstatus filter.
                    mSql += " Where Docno Between @Codebegin And @Codeend "
                    If ComboCardtype2.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype2.Text, 1, 1) & "' "
                    mSql += " Order By Docno "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    ' Both document-number bounds come from the second tab and are bound in
                    ' placeholder order.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Codebegin", TxtCodebegin2.Text)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Codeend", TxtCodeend2.Text)
                    Dim mDtfind As New DataSet
                    myAdapter.Fill(mDtfind, "View_bill")

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("View_bill").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbydetaildocno.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    mReport("Showcondition") = LbCodebegin2.Text & ": " & TxtCodebegin2.Text & "  " & LbCodeend2.Text & ": " & TxtCodeend2.Text & "  " & LbCardtype2.Text & ": " & ComboCardtype2.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton19.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton20.Checked = True Then
                    ' The detail pay-type report reads View_bill over the second tab's dates.
                    mSql = " Select *  From View_bill "
                    mSql += " Where Days Between" & SeekDate(TxtDaybegin2.DateTime) & " And " & SeekDate(TxtDayend2.DateTime) & " "
                    ' The pay type is matched on two characters, as on the first tab.
                    mSql += " And Paytype ='" & Mid(ComboPaytype2.Text, 1, 2) & "' "
                    mSql += " And Billstatus ='1' "
                    ' The card-type test is optional as elsewhere, and comes after the status
                    ' test.
                    If ComboCardtype2.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype2.Text, 1, 1) & "' "
                    mSql += " Order By Days "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    Dim mDtfind As New DataSet
                    myAdapter.Fill(mDtfind, "View_bill")

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("View_bill").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbydetailpaytype.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    mReport("Showcondition") = LbDaybegin2.Text & ": " & TxtDaybegin2.Text & "  " & LbDayend2.Text & ": " & TxtDayend2.Text & " " & LbPaytype2.Text & ": " & ComboPaytype2.Text & "  " & LbCardtype2.Text & ": " & ComboCardtype2.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton20.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If
                '-------------------------------------------------------------------------------------
                If RadioButton21.Checked = True Then
                    ' The cancelled detail report reads View_bill over the second tab's dates. A
                    ' space follows Between here, which SQL ignores.
                    mSql = " Select *  From View_bill "
                    mSql += " Where Days Between " & SeekDate(TxtDaybegin2.DateTime) & " And " & SeekDate(TxtDayend2.DateTime) & " "
                    ' Status '2' selects the cancelled detail rows.
                    mSql += " And Billstatus ='2' "
                    If ComboCardtype2.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype2.Text, 1, 1) & "' "
                    mSql += " Order By Days "

                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    Dim mDtfind As New DataSet
                    myAdapter.Fill(mDtfind, "View_bill")

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("View_bill").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billbydetailcancel.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' The printed condition has no status part, as in the first tab's cancelled
                    ' report.
                    mReport("Showcondition") = LbDaybegin2.Text & ": " & TxtDaybegin2.Text & "  " & LbDayend2.Text & ": " & TxtDayend2.Text & "  " & LbCardtype2.Text & ": " & ComboCardtype2.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton21.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If

            '************************************************************************************
            ElseIf TabControl.SelectedIndex = 2 Then
                '-- Report
                Dim mYear As Integer = 0
                ' These DataSets are shared by the four analyses and reassigned for each option
                ' and each month.
                Dim mDtfind As DataSet, mDtfind2 As DataSet, mDtfind3 As DataSet, mDtfindpaymoney As DataSet, mDtfindtotalpaymoney As DataSet
                ' Two running totals are used. mSumpaybymoney serves the three View_billpay
                ' analyses and mSumpaymoney the View_bill one. Each is set back to 0 at the start
                ' of every month.
                Dim mSumpaymoney As Decimal, mSumpaybymoney As Decimal
                ' myR holds each month's new row between NewRow and Rows.Add.
                Dim myR As DataRow
                ' A year above 2500 is taken as Buddhist Era and shifted by 543 to the Gregorian
                ' year that the Year(Days) tests compare against, so 2567 becomes 2024 while 2024
                ' is used as typed. An empty box leaves mYear at 0. Non-numeric text makes CInt
                ' throw, and the Catch below reports it.
                If Trim(TxtYear.Text).Length > 0 Then
                    ' The test is strictly greater than 2500, so an entry of exactly 2500 is used
                    ' unchanged. CInt rounds a fractional entry before the test, so 2567.6 becomes
                    ' 2568 and then 2025.
                    If CInt(TxtYear.Text) > 2500 Then
                        mYear = CInt(TxtYear.Text) - 543
                    Else
                        mYear = CInt(TxtYear.Text)
                    End If
                End If

                ' This is the plain yearly analysis: for each month, the Paybymoney total of
                ' status '1' payments, narrowed only by the optional card type.
                If RadioButton22.Checked = True Then
                    ' This query is run only for its column layout. It gives a Billpay table with
                    ' Months and Sumpaybymoney columns, typed from Paypart and Paybymoney, and the
                    ' monthly loop fills it. A bill whose RefNo equalled this literal would appear
                    ' as an extra row ahead of the twelve months.
                    mSql = "Select Paypart As Months, Paybymoney As Sumpaybymoney From Billpay "
                    mSql += " Where RefNo ='XXXXBLANKXXXX' "
                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    ' mDtfind is a fresh DataSet for this option, so the twelve rows added below
                    ' are the only ones besides any row the layout query returns.
                    mDtfind = New DataSet
                    myAdapter.Fill(mDtfind, "Billpay")

                    ' One query runs per month, 1 to 12, so the table always gains twelve rows and
                    ' a month with no payments carries 0. The sum is added up here from the
                    ' returned rows, not in SQL.
                    For I As Integer = 1 To 12
                        mSumpaybymoney = 0
                        ' Only Paybymoney is selected, because the month's total is added up in
                        ' the loop below rather than by Sum.
                        mSql = " Select  Paybymoney From View_billpay"
                        ' Month and Year are applied to Days in the query, so only dates in the
                        ' chosen year and month count. With mYear at 0 from an empty box, only
                        ' dates in year 0 would match.
                        mSql += " Where Month(Days) = " & I & " And Year(Days)=" & mYear & " "
                        mSql += " And Billstatus ='1' "
                        ' ComboCardtype3 is the third tab's card list. Its first entry skips the
                        ' card test, as on the other tabs.
                        If ComboCardtype3.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype3.Text, 1, 1) & "' "
                        Select Case myDatabasetype
                            Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        mDtfindpaymoney = New DataSet
                        ' Each month's rows go into a new DataSet, so rows from an earlier month
                        ' are never counted again.
                        myAdapter.Fill(mDtfindpaymoney, "View_billpay")
                        For L As Integer = 0 To mDtfindpaymoney.Tables("View_billpay").Rows.Count - 1
                            ' Each value is added as it stands. A NULL Paybymoney cannot be
                            ' converted to Decimal, so such a row raises an exception that ends in
                            ' the Catch.
                            mSumpaybymoney += mDtfindpaymoney.Tables("View_billpay").Rows(L)("Paybymoney")
                        Next L
                        mySqldr.Close()

                        myR = mDtfind.Tables("Billpay").NewRow
                        ' Months holds the month number 1 to 12, not a name.
                        myR("Months") = I
                        ' For example, if March has payments of 100 and 250, the row for month 3
                        ' gets Sumpaybymoney 350. A month with no rows gets 0.
                        myR("Sumpaybymoney") = mSumpaybymoney
                        ' Rows are added in month order, 1 to 12, after any row the layout query
                        ' returned.
                        mDtfind.Tables("Billpay").Rows.Add(myR)
                    Next

                    ' Twelve rows are always added above, so this count is never zero here. An
                    ' empty year still previews as a table of zeros.
                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("Billpay").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billanalysisbyyear.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' The year is printed as typed, so a Buddhist Era entry such as 2567 appears
                    ' as 2567 even though 2024 was queried.
                    mReport("Showcondition") = LbYear.Text & ": " & TxtYear.Text & "  " & LbCardtype3.Text & ": " & ComboCardtype3.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton22.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If

                ' The tax-type analysis repeats the monthly loop with one more condition on each
                ' month's query.
                If RadioButton23.Checked = True Then

                    mSql = "Select Paypart As Months, Paybymoney As Sumpaybymoney From Billpay "
                    ' This query, like the first analysis's, is run only for its empty Billpay
                    ' layout.
                    mSql += " Where RefNo ='XXXXBLANKXXXX' "
                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    mDtfind = New DataSet
                    myAdapter.Fill(mDtfind, "Billpay")

                    For I As Integer = 1 To 12
                        mSumpaybymoney = 0
                        mSql = " Select  Paybymoney From View_billpay"
                        mSql += " Where Month(Days) = " & I & " And Year(Days)=" & mYear & " "
                        mSql += " And Billstatus ='1' "
                        If ComboCardtype3.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype3.Text, 1, 1) & "' "
                        ' The tax type is applied every month from the first character of the
                        ' selected item. No choice skips it.
                        mSql += " And Taxtype ='" & Mid(ComboTaxtype3.Text, 1, 1) & "' "
                        Select Case myDatabasetype
                            Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ' This option keeps its monthly rows in a separate DataSet variable,
                        ' recreated each month like the one in the first analysis.
                        mDtfindtotalpaymoney = New DataSet
                        myAdapter.Fill(mDtfindtotalpaymoney, "View_billpay")
                        For L As Integer = 0 To mDtfindtotalpaymoney.Tables("View_billpay").Rows.Count - 1
                            ' The running-sum rule is the same as in the first analysis: each
                            ' Paybymoney value is added straight into the month total.
                            mSumpaybymoney += mDtfindtotalpaymoney.Tables("View_billpay").Rows(L)("Paybymoney")
                        Next L
                        mySqldr.Close()

                        myR = mDtfind.Tables("Billpay").NewRow
                        myR("Months") = I
                        myR("Sumpaybymoney") = mSumpaybymoney
                        mDtfind.Tables("Billpay").Rows.Add(myR)
                    Next

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("Billpay").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billanalysisbytaxtype.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' The printed condition puts the tax type between the year and the card type.
                    mReport("Showcondition") = LbYear.Text & ": " & TxtYear.Text & "  " & LbTaxtype3.Text & ": " & ComboTaxtype3.Text & "  " & LbCardtype3.Text & ": " & ComboCardtype3.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton23.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If

                ' The pay-type analysis is the only one built on View_bill, and it sums Paymoney
                ' rather than Paybymoney.
                If RadioButton24.Checked = True Then

                    ' This query is run only for its layout, this time over View_bill. It gives
                    ' Months and Sumpaymoney columns typed from Part and Paymoney.
                    mSql = "Select Part As Months, Paymoney As Sumpaymoney From View_bill "
                    mSql += " Where RefNo ='XXXXBLANKXXXX' "
                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    mDtfind = New DataSet
                    ' The layout table is named View_bill here, so the monthly rows and the report
                    ' binding use that name instead of Billpay.
                    myAdapter.Fill(mDtfind, "View_bill")

                    For I As Integer = 1 To 12
                        mSumpaymoney = 0
                        ' Only Paymoney is read. Each month's total is built in the loop below
                        ' from View_bill rows with status '1'.
                        mSql = " Select  Paymoney From View_bill"
                        mSql += " Where Month(Days) = " & I & " And Year(Days)=" & mYear & " "
                        mSql += " And Billstatus ='1' "
                        If ComboCardtype3.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype3.Text, 1, 1) & "' "
                        ' The pay type is matched on two characters, as in the detail reports.
                        mSql += " And Paytype ='" & Mid(ComboPaytype3.Text, 1, 2) & "' "
                        Select Case myDatabasetype
                            Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        mDtfind2 = New DataSet
                        ' Each month's rows go into a separately named table in a fresh DataSet,
                        ' so they never mix with the View_bill table the report is bound to.
                        myAdapter.Fill(mDtfind2, "View_bills")
                        For L As Integer = 0 To mDtfind2.Tables("View_bills").Rows.Count - 1
                            ' Paymoney values are summed row by row into mSumpaymoney, starting
                            ' from the 0 set at the top of the month.
                            mSumpaymoney += mDtfind2.Tables("View_bills").Rows(L)("Paymoney")
                        Next L
                        mySqldr.Close()

                        ' The new month rows go into the View_bill table, so this template reads
                        ' Months and Sumpaymoney from a source of that name.
                        myR = mDtfind.Tables("View_bill").NewRow
                        myR("Months") = I
                        myR("Sumpaymoney") = mSumpaymoney
                        mDtfind.Tables("View_bill").Rows.Add(myR)
                    Next

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("View_bill").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billanalysisbypaytype.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' The printed condition puts the pay type between the year and the card type.
                    mReport("Showcondition") = LbYear.Text & ": " & TxtYear.Text & "  " & LbPaytype3.Text & ": " & ComboPaytype3.Text & "  " & LbCardtype3.Text & ": " & ComboCardtype3.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton24.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If

                ' The payment-method analysis repeats the first monthly loop with a Payby test
                ' added.
                If RadioButton25.Checked = True Then

                    mSql = "Select Paypart As Months, Paybymoney As Sumpaybymoney From Billpay "
                    ' This query is run only for its empty Billpay layout, as in the other
                    ' analyses.
                    mSql += " Where RefNo ='XXXXBLANKXXXX' "
                    Select Case myDatabasetype
                        Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    End Select
                    mDtfind = New DataSet
                    myAdapter.Fill(mDtfind, "Billpay")

                    For I As Integer = 1 To 12
                        mSumpaybymoney = 0
                        mSql = " Select  Paybymoney From View_billpay"
                        mSql += " Where Month(Days) = " & I & " And Year(Days)=" & mYear & " "
                        mSql += " And Billstatus ='1' "
                        If ComboCardtype3.SelectedIndex > 0 Then mSql += " And Cardtype ='" & Mid(ComboCardtype3.Text, 1, 1) & "' "
                        ' The payment method is matched on one character.
                        mSql += " And Payby ='" & Mid(ComboPayby3.Text, 1, 1) & "' "
                        Select Case myDatabasetype
                            Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        mDtfind3 = New DataSet
                        ' mDtfind3 holds one month's rows and is replaced on the next pass.
                        myAdapter.Fill(mDtfind3, "View_billpay")
                        For L As Integer = 0 To mDtfind3.Tables("View_billpay").Rows.Count - 1
                            mSumpaybymoney += mDtfind3.Tables("View_billpay").Rows(L)("Paybymoney")
                        Next L
                        mySqldr.Close()

                        myR = mDtfind.Tables("Billpay").NewRow
                        myR("Months") = I
                        myR("Sumpaybymoney") = mSumpaybymoney
                        mDtfind.Tables("Billpay").Rows.Add(myR)
                    Next

                    If mChkprintdata = "P" Then
                        If mDtfind.Tables("Billpay").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    '-- Report
                    Dim mFileReport As String = myReportPath & "\Rep_billanalysisbyPayby.mrt"
                    mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    mReport.Load(mFileReport)
                    mReport.Compile()
                    ' The printed condition puts the payment method between the year and the card
                    ' type.
                    mReport("Showcondition") = LbYear.Text & ": " & TxtYear.Text & "  " & LbPayby3.Text & ": " & ComboPayby3.Text & "  " & LbCardtype3.Text & ": " & ComboCardtype3.Text
                    mReport("Companyname") = myCompanyName
                    mReport("Companytel") = myCompanyTel
                    mReport("Printname") = myUserName
                    mReport("Showtitle") = RadioButton25.Text
                    mReport.RegData(mDtfind)
                    If mChkprintdata = "P" Then
                        mReport.Show()
                    Else
                        mReport.Design()
                    End If
                End If

            End If
            '**************************************************************************

            If TabControl.SelectedIndex = 0 And RadioButton26.Checked = True Then
                ' This option sits outside the tab chain, so it tests the first tab itself. It reads the first tab's date
                ' boxes and fixes Paytype '01' and Cardtype '2' in the text, so the combos play no
                ' part. Totalall is aliased three times only to create the Mulctmoney, Tagmoney
                ' and Othermoney columns, which the loop below overwrites row by row.
                mSql = " Select View_bill.*,Totalall As Mulctmoney, Totalall As Tagmoney, Totalall As Othermoney  From View_bill "
                ' The first tab's date pickers set the range even though this option is tested
                ' outside the tab chain.
                mSql += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & " "
                mSql += " And Paytype ='01' "
                mSql += " And Cardtype ='2' "
                mSql += " And Billstatus ='1' "
                ' Rows are sorted by Docno, so the report lists bills in document order rather
                ' than by date.
                mSql += " Order By Docno "

                Select Case myDatabasetype
                    Case 0 : myAdapter = New OleDb.OleDbDataAdapter : myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case 1 : myAdapter = New SqlClient.SqlDataAdapter : myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                End Select
                Dim mDtfind As New DataSet
                ' The table is named View_bill, the name the template binds to. The three extra
                ' columns hold Totalall's value until the loop below replaces them.
                myAdapter.Fill(mDtfind, "View_bill")

                If mChkprintdata = "P" Then
                    If mDtfind.Tables("View_bill").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                ' Maximum is one more than the row count so the bar can be set to full after the
                ' loop. With 5 rows, Maximum is 6, the loop sets 0 to 4, and then the bar jumps to
                ' 6.
                ProgressBar.Value = 0
                ProgressBar.Maximum = mDtfind.Tables("View_bill").Rows.Count + 1

                ' Each row needs three more queries against Billdetail, run one after another on
                ' the same connection, so the run time grows with the number of bills found.
                For I As Integer = 0 To mDtfind.Tables("View_bill").Rows.Count - 1
                    ' @RefNo limits the lookup to the current bill, so the sum covers only that
                    ' bill's detail lines with pay type '02'.
                    mSql = "Select Sum(Paymoney) As Paymoneys From Billdetail Where RefNo=@RefNo "
                    mSql += " And Paytype ='02' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        ' myCmd is shared by all three lookups for every row, so its parameter
                        ' list is cleared before @RefNo is added again. Without this the second
                        ' lookup would carry two @RefNo entries.
                        .Parameters.Clear()
                        ' AddWithValue takes the current row's RefNo as the value, and the
                        ' parameter type is inferred from that value.
                        .Parameters.AddWithValue("@RefNo", mDtfind.Tables("View_bill").Rows(I)("RefNo"))
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' A Sum with no matching detail lines still returns one row holding NULL.
                        ' HasRows is therefore true, and this branch writes 0.0 so the Totalall
                        ' value from the main query does not remain in the column.
                        If Not IsDBNull(mySqldr.Item("Paymoneys")) Then
                            ' The sum replaces the Totalall copy that the main query put into
                            ' Mulctmoney.
                            mDtfind.Tables("View_bill").Rows(I)("Mulctmoney") = mySqldr.Item("Paymoneys")
                        Else
                            mDtfind.Tables("View_bill").Rows(I)("Mulctmoney") = 0.0
                        End If
                    End If
                    ' This reader is closed before the next lookup for the same reason: the shared
                    ' connection cannot run a second command while it is open.
                    mySqldr.Close()

                    '-------------------------------------------------------------------------
                    mSql = "Select Sum(Paymoney) As Paymoneys From Billdetail Where RefNo=@RefNo "
                    ' The second lookup sums this bill's detail lines with pay type '10' into
                    ' Tagmoney.
                    mSql += " And Paytype ='10' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@RefNo", mDtfind.Tables("View_bill").Rows(I)("RefNo"))
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If Not IsDBNull(mySqldr.Item("Paymoneys")) Then
                            mDtfind.Tables("View_bill").Rows(I)("Tagmoney") = mySqldr.Item("Paymoneys")
                        Else
                            mDtfind.Tables("View_bill").Rows(I)("Tagmoney") = 0.0
                        End If
                    End If
                    mySqldr.Close()

                    '-------------------------------------------------------------------------
                    mSql = "Select Sum(Paymoney) As Paymoneys From Billdetail Where RefNo=@RefNo "
                    ' This list leaves out '02' and '10', which the two lookups above put into
                    ' Mulctmoney and Tagmoney. A detail line with a listed code therefore lands in
                    ' exactly one of the three columns, and a code in none of the three lists is
                    ' counted nowhere.
                    mSql += " And (Paytype ='01' Or Paytype ='03' Or Paytype ='04' Or Paytype ='05' Or Paytype ='06' Or Paytype ='07' Or Paytype ='08' "
                    ' For example, a bill with detail lines of 500 under 01, 50 under 02 and 20
                    ' under 10 ends with Othermoney 500, Mulctmoney 50 and Tagmoney 20.
                    mSql += " Or Paytype ='09' Or Paytype ='11' Or Paytype ='12') "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@RefNo", mDtfind.Tables("View_bill").Rows(I)("RefNo"))
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If Not IsDBNull(mySqldr.Item("Paymoneys")) Then
                            mDtfind.Tables("View_bill").Rows(I)("Othermoney") = mySqldr.Item("Paymoneys")
                        Else
                            mDtfind.Tables("View_bill").Rows(I)("Othermoney") = 0.0
                        End If
                    End If
                    mySqldr.Close()

                    ' The bar shows the index of the row just finished, so it trails the row count
                    ' by one until the jump to Maximum after the loop.
                    ProgressBar.Value = I
                Next
                ' The list is cleared after the loop so the next use of myCmd does not start with
                ' a leftover @RefNo.
                myCmd.Parameters.Clear()

                ' The bar is set to full only after every row's lookups have finished.
                ProgressBar.Value = ProgressBar.Maximum
                '------------------------------------
                '-- Report
                Dim mFileReport As String = myReportPath & "\Rep_billbyspecific.mrt"
                mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                mReport.Load(mFileReport)
                mReport.Compile()
                ' This condition has no card-type part because the card type is fixed in the
                ' query.
                mReport("Showcondition") = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & TxtDayend.Text
                mReport("Companyname") = myCompanyName
                mReport("Companytel") = myCompanyTel
                mReport("Printname") = myUserName
                ' Showtitle is this option's caption, as in every other report.
                mReport("Showtitle") = RadioButton26.Text
                ' The registered DataSet holds the main rows with their three columns already
                ' overwritten, so the template reads the split amounts directly.
                mReport.RegData(mDtfind)
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If
            End If

            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            ' Any failure while connecting, querying, loading or compiling a template ends here,
            ' and its message is shown.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Finally
            ' This runs on every exit, including the early Exit Sub paths, so the cursor is always
            ' reset and the connection closed.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

#End Region

End Class
