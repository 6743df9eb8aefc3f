' Builds customer lists, card listings and summary counts from the Arhistory table and its card
' tables, and hands them to a Stimulsoft report, either as a preview or in the report designer.
' PrintData first checks the caller's print or design right and opens a new connection of the kind
' chosen by myDatabasetype. It then picks a query from the selected tab and radio button, fills a
' DataSet and registers it with a template loaded from myReportPath. SqlParamMark supplies each
' parameter mark, so one SQL text serves OleDb's positional marks and the named marks of the SQL
' Server and MySQL providers. The fields myConn, myAdapter, myCmd and mySqldr are reused by every
' query in the method, so each reader has to be closed before the next command runs on the
' connection.
Imports Stimulsoft.Report
Imports MySql.Data.MySqlClient

Partial Public Class Frm_reparhistory
    Inherits System.Windows.Forms.Form

    Private Function SqlParamMark(ByVal mName As String) As String
        If myDatabasetype = 0 Then
            Return "?"
        Else
            Return "@" & mName
        End If
    End Function

    ''' <summary>
    ''' Runs the one report chosen on the form. An mChkprintdata of "P" previews the report and is
    ''' refused when mCanprint is "N". Any other value opens the designer and is refused when
    ''' mCandesign is "N". An empty result is reported and stops the run only in preview mode. In
    ''' design mode the template still opens with a data source whose columns are known, even when
    ''' no row matched.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If
        ' Each call creates a new connection object for the provider selected by myDatabasetype: 0
        ' for OleDb, 1 for SQL Server, 2 for MySQL. Every adapter built later uses the same
        ' three-way Select Case, so the three values must stay in step across all of them. With
        ' any other value myConn keeps whatever object it held before this call.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        ' One report object per call. The branch that runs loads its template into it, compiles
        ' it, sets its variables and registers mDs as its data.
        Dim report As New StiReport
        Dim strsql As String = ""
        ' mDs is the DataSet registered with the report. The simple list branches fill it straight
        ' from one query. The card and analysis branches first get an empty table of the right
        ' shape and then append rows to it.
        Dim mDs As DataSet
        ' dr is reused for every row appended to a table in mDs. Each row is fully set before
        ' Rows.Add, so a failed assignment leaves no half-built row in the table.
        Dim dr As DataRow
        Dim mReportPath As String
        ' Template file names. Each begins with a backslash and is appended directly to
        ' myReportPath, so a myReportPath of D:\Rep gives D:\Rep\Rep_arhistorybyID.mrt for this
        ' one.
        Const Rep_ID As String = "\Rep_arhistorybyID.mrt"
        Const Rep_name As String = "\Rep_arhistorybyname.mrt"
        Const Rep_Level As String = "\Rep_arhistorybylevel.mrt"
        Const Rep_Birthday As String = "\Rep_arhistorybybirthday.mrt"
        Const Rep_MarriageStatus As String = "\Rep_arhistorybyarmarriestatus.mrt"
        Const Rep_Home As String = "\Rep_arhistorybyarhome.mrt"
        Const Rep_Income As String = "\Rep_arhistorybyarincome.mrt"
        Const Rep_CardStatus As String = "\Rep_arhistorybycardstatus.mrt"
        '----------------- Report Secure+ID Status
        Const Rep_SecureCardStatus As String = "\Rep_arhistorybysecurestatus.mrt"
        '---------------- Report Detail --------------------------
        Const Rep_DetailID As String = "\Rep_arhistorybydetailID.mrt"
        ' The detail templates are used only by the second tab (TabControl index 1).
        Const Rep_Detailname As String = "\Rep_arhistorybydetailname.mrt"
        Const Rep_DetailLevel As String = "\Rep_arhistorybydetaillevel.mrt"
        Const Rep_DetailBirthday As String = "\Rep_arhistorybydetailbirthday.mrt"
        '---------------- summary Report ------------------------------
        Const Rep_AnalysisLevel As String = "\Rep_arhistorybyanalysislevel.mrt"
        ' The summary templates are used only by the third tab (TabControl index 2). Each receives
        ' a two-column table of category and count.
        Const Rep_AnalysisArHome As String = "\Rep_arhistorybyanalysisarhome.mrt"
        Const Rep_AnalysisSex As String = "\Rep_arhistorybyanalysisarsex.mrt"
        Const Rep_AnalysisMarriesstatus As String = "\Rep_arhistorybyanalysisarmarriestatus.mrt"

        ' One Try covers everything from opening the connection to showing the report. Any
        ' exception shows mErrorMsg followed by the exception text. The Finally block restores the
        ' cursor and closes the connection on every exit, including the early Exit Sub paths.
        Try
            ' The wait cursor stays up through all the queries and the report build. Every early
            ' exit resets it before showing a message, and Finally resets it at the end.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' A connection must be closed before its ConnectionString can be changed. The
                ' check closes myConn if it is open, then myStrConn is applied and the connection
                ' opened. Every adapter and command below runs on this open connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Index 0 holds the list reports, 1 the detail reports and 2 the summary counts.
            ' Within a tab each radio button has its own If, not an ElseIf, so the branch whose
            ' button is checked decides the query, the template and the Showtitle text.
            If TabControl.SelectedIndex = 0 Then
                ' List by IDCard range: every Arhistory row whose IDCard lies between the two
                ' typed codes, both ends included, sorted by IDCard.
                If RadioButton1.Checked Then
                    strsql = "Select * From Arhistory "
                    ' With OleDb the filter reads "IDCard Between ? And ?"; with the other
                    ' providers it reads "IDCard Between @Codebegin And @Codeend".
                    strsql = strsql & " Where IDCard Between " & SqlParamMark("Codebegin") & " And " & _
                        SqlParamMark("Codeend") & " "
                    strsql = strsql & " Order By IDCard"
                    ' The adapter is built for the same provider as myConn. Fill leaves an already
                    ' open connection open, so later queries can reuse myConn without reopening
                    ' it.
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    ' The begin code is added before the end code, matching the order of the two
                    ' marks in the SQL. OleDb's positional binding depends on that order. The raw
                    ' textbox text is passed, so an empty box becomes an empty-string bound.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Codebegin", TxtCodebegin1.Text)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Codeend", TxtCodeend1.Text)
                    ' A new DataSet each time, so no table left over from an earlier run is
                    ' registered with this report.
                    mDs = New DataSet
                    ' The table name given to Fill is the name looked up below for the row count.
                    ' It is also how the table appears inside the registered DataSet.
                    myAdapter.Fill(mDs, "Arhistory")
                    ' Only a preview stops on an empty result. The cursor is reset first so the
                    ' warning is not shown under a wait cursor. The connection is then closed and
                    ' the Sub left, and the Finally block still runs afterwards.
                    If mChkprintdata = "P" Then
                        If mDs.Tables("Arhistory").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    ' The template path is myReportPath plus the constant for this option.
                    mReportPath = myReportPath & Rep_ID
                    With report
                        ' The script language is set before Load and Compile. The variables set
                        ' through Item below are written after Compile, so they go into the
                        ' compiled report built from this template.
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportPath)
                        .Compile()
                        ' The condition line shows each label with its value. With labels "From"
                        ' and "To" and codes A001 and A050 it reads "From: A001  To: A050 ".
                        .Item("Showcondition") = LbBegin1.Text & ": " & TxtCodebegin1.Text & "  " & _
                            LbEnd1.Text & ": " & TxtCodeend1.Text & " "
                        ' Company name, company phone and the current user's name come from shared
                        ' settings and are set the same way in every branch.
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        ' The checked radio button's caption becomes the report title, so renaming
                        ' the button changes the printed heading.
                        .Item("Showtitle") = RadioButton1.Text
                        ' RegData registers the whole DataSet with the report.
                        .RegData(mDs)
                        ' "P" previews the filled report. Any other value opens it in the designer
                        ' with the same data registered.
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                End If
                ' List by name: a partial match on Arname, sorted by name rather than by IDCard.
                If RadioButton2.Checked Then
                    strsql = "Select * From Arhistory "
                    ' Only one mark is used, so parameter order does not matter here for OleDb.
                    strsql = strsql & " Where Arname LIKE " & SqlParamMark("Name") & " "
                    strsql = strsql & " Order By Arname"
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    ' The typed text is wrapped in % on both sides, so "som" becomes "%som%" and
                    ' matches any Arname containing it. An empty box becomes "%%", which matches
                    ' every row whose Arname is not null.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Name", "%" & TxtNamebegin1.Text & "%")
                    mDs = New DataSet
                    myAdapter.Fill(mDs, "Arhistory")
                    If mChkprintdata = "P" Then
                        If mDs.Tables("Arhistory").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    ' The name template is loaded, and the condition line shows only the typed
                    ' text, without the % wildcards.
                    mReportPath = myReportPath & Rep_name
                    With report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportPath)
                        .Compile()
                        .Item("Showcondition") = LbNamebegin1.Text & ": " & TxtNamebegin1.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .Item("Showtitle") = RadioButton2.Text
                        .RegData(mDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                End If
                ' List by level range: Arlevel between two bounds taken from the level combos,
                ' sorted by IDCard.
                If RadioButton3.Checked Then
                    strsql = "Select * From Arhistory "
                    strsql = strsql & " Where Arlevel Between " & SqlParamMark("Levelbegin") & " And " & _
                        SqlParamMark("Levelend") & " "
                    strsql = strsql & " Order By IDCard"
                    ' Same provider switch as the other branches. The two level marks must be
                    ' bound in begin-then-end order below.
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    ' Only the first character of each combo's text is sent. An entry such as "2
                    ' …" yields "2", and an empty combo yields an empty string. Both bounds are
                    ' passed as text.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Levelbegin", Mid(ComboLevelbegin1.Text, 1, 1))
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Levelend", Mid(ComboLevelend1.Text, 1, 1))
                    mDs = New DataSet
                    myAdapter.Fill(mDs, "Arhistory")
                    If mChkprintdata = "P" Then
                        If mDs.Tables("Arhistory").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    ' The condition line shows the full combo texts, not the single characters
                    ' used in the query.
                    mReportPath = myReportPath & Rep_Level
                    With report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportPath)
                        .Compile()
                        .Item("Showcondition") = LbLevelbegin1.Text & ": " & ComboLevelbegin1.Text & "  " & _
                            LbLevelend1.Text & ": " & ComboLevelend1.Text & " "
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .Item("Showtitle") = RadioButton3.Text
                        .RegData(mDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                End If
                ' Birthday list: everyone whose Arbirthday falls in the chosen month of any year.
                ' Month() is evaluated by the database, so rows with a null birthday do not match.
                If RadioButton4.Checked Then
                    strsql = "Select * From Arhistory "
                    ' A single mark, so OleDb order is not a concern.
                    strsql = strsql & " Where Month(Arbirthday)=" & SqlParamMark("Month") & ""
                    strsql = strsql & " Order By IDCard"
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    ' The month number comes from the first two characters of the combo text. "07
                    ' …" gives Val("07") = 7, and "3 …" gives Val("3 ") = 3. Text that does not
                    ' start with a digit gives 0, which equals no month.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Month", CInt(Val(Mid(ComboMonth1.Text, 1, 2))))
                    mDs = New DataSet
                    myAdapter.Fill(mDs, "Arhistory")
                    If mChkprintdata = "P" Then
                        If mDs.Tables("Arhistory").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    ' The birthday template is loaded, and the condition line shows the combo text
                    ' as displayed.
                    mReportPath = myReportPath & Rep_Birthday
                    With report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportPath)
                        .Compile()
                        .Item("Showcondition") = LbMonth1.Text & ": " & ComboMonth1.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .Item("Showtitle") = RadioButton4.Text
                        .RegData(mDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                End If
                ' List by marriage status: an exact match on Armarriestatus, sorted by IDCard.
                If RadioButton5.Checked Then
                    strsql = "Select * From Arhistory "
                    strsql = strsql & " Where Armarriestatus =" & SqlParamMark("Marriestatus") & ""
                    strsql = strsql & " Order By IDCard"
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    ' As with the level combos, only the first character of the combo text is
                    ' compared with Armarriestatus.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Marriestatus", Mid(ComboArmarriestatus1.Text, 1, 1))
                    mDs = New DataSet
                    myAdapter.Fill(mDs, "Arhistory")
                    If mChkprintdata = "P" Then
                        If mDs.Tables("Arhistory").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    mReportPath = myReportPath & Rep_MarriageStatus
                    With report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportPath)
                        .Compile()
                        ' The condition line uses the full combo text for readability.
                        .Item("Showcondition") = LbArmarriestatus1.Text & ": " & ComboArmarriestatus1.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .Item("Showtitle") = RadioButton5.Text
                        .RegData(mDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                End If
                ' List by Arhome: an exact match on the first character of the Arhome combo,
                ' sorted by IDCard.
                If RadioButton6.Checked Then
                    strsql = "Select * From Arhistory "
                    strsql = strsql & " Where Arhome =" & SqlParamMark("Arhome") & ""
                    strsql = strsql & " Order By IDCard"
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    ' The first character of ComboArhome1's text is the whole filter value, so an
                    ' empty combo filters on an empty string.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Arhome", Mid(ComboArhome1.Text, 1, 1))
                    mDs = New DataSet
                    myAdapter.Fill(mDs, "Arhistory")
                    If mChkprintdata = "P" Then
                        If mDs.Tables("Arhistory").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    ' The Arhome template is loaded, with the condition line built from the label
                    ' and the combo text.
                    mReportPath = myReportPath & Rep_Home
                    With report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportPath)
                        .Compile()
                        .Item("Showcondition") = LbArhome1.Text & ": " & ComboArhome1.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .Item("Showtitle") = RadioButton6.Text
                        .RegData(mDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                End If
                ' Income range: Totalincome between the two boxes, both ends included, written as
                ' two comparisons rather than Between.
                If RadioButton7.Checked Then
                    strsql = "Select * From Arhistory "
                    ' The bounds are not parameters. The two Value properties are converted to
                    ' text and pasted into the SQL, so values of 1000 and 5000 give "Totalincome
                    ' >= 1000 And Totalincome <= 5000". The database parses whatever text they
                    ' convert to.
                    strsql = strsql & " Where Totalincome >= " & TxtIncomebegin1.Value & " And Totalincome <= " & TxtIncomeend1.Value & " "
                    strsql = strsql & " Order By IDCard"
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    ' No parameters are added for this command, since both bounds are already in
                    ' the SQL text.
                    mDs = New DataSet
                    myAdapter.Fill(mDs, "Arhistory")
                    If mChkprintdata = "P" Then
                        If mDs.Tables("Arhistory").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    mReportPath = myReportPath & Rep_Income
                    With report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportPath)
                        .Compile()
                        ' The condition line uses the boxes' Text while the query used their
                        ' Value, so the two can be formatted differently.
                        .Item("Showcondition") = LbIncomebegin1.Text & ": " & TxtIncomebegin1.Text & "  " & _
                                                LbIncomeend1.Text & " : " & TxtIncomeend1.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .Item("Showtitle") = RadioButton7.Text
                        .RegData(mDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                End If
                ' Card-status report: a flat table of card contracts held by the selected
                ' customers, built in memory. An empty-shaped View_arcard table is fetched and the
                ' customer list is read. For each customer the regular, credit and loan card heads
                ' in the date window are fetched. Each head is paired with its newest detail row
                ' and appended to View_arcard with Cardtype 1, 2 or 3.
                If RadioButton16.Checked Then
                    ' Cardstatus is selected a second time under the alias Cardtype, so the filled
                    ' table has a Cardtype column that the rows below set to 1, 2 or 3. The fixed
                    ' contract number in the filter limits this fill to the column layout, unless
                    ' a contract with that number exists.
                    strsql = "Select View_arcard.*, Cardstatus As Cardtype From View_arcard "
                    strsql = strsql & " Where Contractno = 'XXXXBLANKXXXX' "
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    mDs = New DataSet
                    ' After this Fill, mDs holds only the View_arcard table. Every row the report
                    ' sees is appended to it in the loop below.
                    myAdapter.Fill(mDs, "View_arcard")
                    strsql = "Select * From Arhistory "
                    ' The customer filter depends on which code boxes have text. Both filled gives
                    ' a Between range. Only one filled gives an exact IDCard match on that one.
                    ' Neither leaves the Where off, so every customer is scanned. For example,
                    ' begin "A010" with an empty end produces "IDCard = ?" under OleDb and "IDCard
                    ' = @Codebegin" otherwise.
                    If TxtCodebegin1.Text <> "" And TxtCodeend1.Text <> "" Then
                        strsql = strsql & " Where IDCard Between " & SqlParamMark("Codebegin") & " And " & SqlParamMark("Codeend") & " "
                    ElseIf TxtCodebegin1.Text = "" And TxtCodeend1.Text <> "" Then
                        strsql = strsql & " Where IDCard =" & SqlParamMark("Codeend") & " "
                    ElseIf TxtCodebegin1.Text <> "" And TxtCodeend1.Text = "" Then
                        strsql = strsql & " Where IDCard =" & SqlParamMark("Codebegin") & " "
                    End If
                    strsql = strsql & " Order By IDCard"
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    ' A parameter is added only for each box that has text, begin before end. The
                    ' count and order then always match the marks emitted above, which keeps
                    ' OleDb's positional binding right in all four cases.
                    If TxtCodebegin1.Text <> "" Then myAdapter.SelectCommand.Parameters.AddWithValue("@Codebegin", TxtCodebegin1.Text)
                    If TxtCodeend1.Text <> "" Then myAdapter.SelectCommand.Parameters.AddWithValue("@Codeend", TxtCodeend1.Text)
                    ' The customer list goes into its own DataSet, so it is used for looping only
                    ' and is not part of the data registered with the report.
                    Dim mDsArhistory As DataSet
                    mDsArhistory = New DataSet
                    myAdapter.Fill(mDsArhistory, "Arhistory")
                    ' The string is converted to a Date implicitly using the current culture's
                    ' date rules. That conversion gives the lower bound of the date window used by
                    ' all three card queries.
                    Dim mDate1 As Date = "01/01/2550"
                    ' The progress bar runs from 0 to the customer count. Value is set to i after
                    ' each customer, so it never goes past Maximum. With no customers Maximum is 0
                    ' and the loop body never runs.
                    ProgressBar.Maximum = mDsArhistory.Tables("Arhistory").Rows.Count
                    ProgressBar.Minimum = 0
                    ' For each customer, three queries on the card head tables each add zero or
                    ' more rows to View_arcard. A customer with no cards in the window adds
                    ' nothing.
                    For i = 0 To mDsArhistory.Tables("Arhistory").Rows.Count - 1
                        '----------------------------------------------------------------------
                        '------------------------- Regular Card -------------------------------
                        '----------------------------------------------------------------------  
                        strsql = "Select * From Arcardhead "
                        ' IDcard is the only parameter in this query. The date bounds and the
                        ' status are written into the SQL text.
                        strsql = strsql & " Where IDcard = " & SqlParamMark("IDcard") & " "
                        ' Only heads whose Days falls between mDate1 and the date in TxtBeginday,
                        ' both ends included, are taken. Both bounds are SeekDate results pasted
                        ' into the SQL text.
                        strsql = strsql & "  And Days Between " & SeekDate(mDate1) & " And " & SeekDate(TxtBeginday.DateTime) & "  "
                        ' Index 0 of ComboCardstatus means no status filter. Any other choice adds
                        ' an equality on the value GetCardstatus returns, quoted into the SQL.
                        If ComboCardstatus.SelectedIndex <> 0 Then
                            strsql = strsql & " And Cardstatus = '" & GetCardstatus() & "'  "
                        End If
                        strsql = strsql & " Order By IDcard "
                        Select Case myDatabasetype
                            Case 0 '--Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                            Case 1
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                            Case 2
                                myAdapter = New MySqlDataAdapter
                                myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                        End Select
                        ' The IDcard value is taken from the current customer row of the separate
                        ' list DataSet.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@IDcard", mDsArhistory.Tables("Arhistory").Rows(i)("IDcard"))
                        ' A new DataSet per query, so the Arcardhead table holds only this
                        ' customer's heads. The same variable is refilled for the credit and loan
                        ' heads further down.
                        Dim mDsCard As DataSet
                        mDsCard = New DataSet
                        myAdapter.Fill(mDsCard, "Arcardhead")
                        ' Each regular card head becomes one View_arcard row. NewRow gives a row
                        ' with that table's columns, so every column name assigned here must exist
                        ' in View_arcard or the assignment throws.
                        For n = 0 To mDsCard.Tables("Arcardhead").Rows.Count - 1
                            dr = mDs.Tables("View_arcard").NewRow
                            dr("Contractno") = mDsCard.Tables("Arcardhead").Rows(n)("Contractno")
                            dr("IDCard") = mDsCard.Tables("Arcardhead").Rows(n)("IDCard")
                            dr("Artitle") = mDsCard.Tables("Arcardhead").Rows(n)("Artitle")
                            dr("Arname") = mDsCard.Tables("Arcardhead").Rows(n)("Arname")
                            dr("Artaxid") = mDsCard.Tables("Arcardhead").Rows(n)("Artaxid")
                            dr("Arbranchcode") = mDsCard.Tables("Arcardhead").Rows(n)("Arbranchcode")
                            dr("Days") = mDsCard.Tables("Arcardhead").Rows(n)("Days")
                            ' Cardtype 1 marks a regular card and overwrites nothing from the
                            ' head, since the head's own status goes into Cardstatus on the next
                            ' line.
                            dr("Cardtype") = 1
                            dr("Cardstatus") = mDsCard.Tables("Arcardhead").Rows(n)("Cardstatus")
                            dr("Totalall") = mDsCard.Tables("Arcardhead").Rows(n)("Totalall")
                            dr("Loan") = mDsCard.Tables("Arcardhead").Rows(n)("Loan")
                            dr("Interesting") = mDsCard.Tables("Arcardhead").Rows(n)("Interesting")
                            dr("Vat") = mDsCard.Tables("Arcardhead").Rows(n)("Vat")
                            ' The newest posted instalment is found by taking this contract's
                            ' detail rows with Status 'Y', ordering them by Item descending and
                            ' reading only the first.
                            strsql = "Select * From Arcarddetail "
                            strsql = strsql & " Where Contractno = " & SqlParamMark("Contractno") & " "
                            strsql = strsql & " And Status = 'Y' "
                            strsql = strsql & " Order By Item Desc "
                            ' myCmd is shared by the whole method. Its parameters are cleared
                            ' before and after each use, so a @Contractno left from the previous
                            ' contract is never sent again.
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strsql
                                .Connection = myConn
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Contractno", mDsCard.Tables("Arcardhead").Rows(n)("Contractno"))
                                ' The reader stays open while its values are copied into dr. No
                                ' other command can run on myConn until it is closed below.
                                mySqldr = .ExecuteReader
                            End With
                            ' Read is called once to move to the first, highest-Item row. HasRows
                            ' reports whether the result had any row at all, and that decides
                            ' between the detail values and the defaults.
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                ' With a posted instalment, the payment day, item number and the
                                ' four remaining amounts come from that newest detail row.
                                dr("Daypay") = mySqldr.Item("Daypay")
                                dr("Item") = mySqldr.Item("Item")
                                dr("All_remain") = mySqldr.Item("All_remain")
                                dr("Loan_remain") = mySqldr.Item("Loan_remain")
                                dr("Interres_remain") = mySqldr.Item("Interres_remain")
                                dr("Tax_remain") = mySqldr.Item("Tax_remain")
                            Else
                                ' With no posted instalment, Item is 0 and Daypay gets a fixed
                                ' date string converted by the DataRow column. The remaining
                                ' amounts equal the head's Totalall, Loan, Interesting and Vat, so
                                ' nothing shows as paid.
                                dr("Daypay") = "01/01/2550"
                                dr("Item") = 0
                                dr("All_remain") = mDsCard.Tables("Arcardhead").Rows(n)("Totalall")
                                dr("Loan_remain") = mDsCard.Tables("Arcardhead").Rows(n)("Loan")
                                dr("Interres_remain") = mDsCard.Tables("Arcardhead").Rows(n)("Interesting")
                                dr("Tax_remain") = mDsCard.Tables("Arcardhead").Rows(n)("Vat")
                            End If
                            ' The reader is closed before the next Fill or ExecuteReader on
                            ' myConn. SqlClient allows only one open reader per connection unless
                            ' multiple active result sets are enabled.
                            mySqldr.Close()
                            myCmd.Parameters.Clear()
                            ' The row is added only after both the head and the detail fields are
                            ' set.
                            mDs.Tables("View_arcard").Rows.Add(dr)
                        Next
                        '----------------------------------------------------------------------
                        '------------------------- Credit Card --------------------------------
                        '----------------------------------------------------------------------
                        strsql = "Select * From Arcredithead "
                        ' Credit contracts use the same customer, date window and status filter as
                        ' the regular cards, read from Arcredithead.
                        strsql = strsql & " Where IDcard = " & SqlParamMark("IDcard") & " "
                        strsql = strsql & "  And Days Between " & SeekDate(mDate1) & " And " & SeekDate(TxtBeginday.DateTime) & "  "
                        If ComboCardstatus.SelectedIndex <> 0 Then
                            strsql = strsql & " And Cardstatus = '" & GetCardstatus() & "'  "
                        End If
                        strsql = strsql & " Order By IDcard "
                        Select Case myDatabasetype
                            Case 0 '--Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                            Case 1
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                            Case 2
                                myAdapter = New MySqlDataAdapter
                                myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                        End Select
                        ' IDcard is bound again from the same customer row, because each query
                        ' gets a new adapter and command with an empty parameter list.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@IDcard", mDsArhistory.Tables("Arhistory").Rows(i)("IDcard"))
                        ' A new DataSet replaces the regular-card one, so the Arcredithead table
                        ' holds only this customer's credit heads.
                        mDsCard = New DataSet
                        myAdapter.Fill(mDsCard, "Arcredithead")
                        For n = 0 To mDsCard.Tables("Arcredithead").Rows.Count - 1
                            dr = mDs.Tables("View_arcard").NewRow
                            dr("Contractno") = mDsCard.Tables("Arcredithead").Rows(n)("Contractno")
                            dr("IDCard") = mDsCard.Tables("Arcredithead").Rows(n)("IDCard")
                            dr("Artitle") = mDsCard.Tables("Arcredithead").Rows(n)("Artitle")
                            dr("Arname") = mDsCard.Tables("Arcredithead").Rows(n)("Arname")
                            dr("Artaxid") = mDsCard.Tables("Arcredithead").Rows(n)("Artaxid")
                            dr("Arbranchcode") = mDsCard.Tables("Arcredithead").Rows(n)("Arbranchcode")
                            dr("Days") = mDsCard.Tables("Arcredithead").Rows(n)("Days")
                            ' Cardtype 2 marks a credit contract in the combined table.
                            dr("Cardtype") = 2
                            dr("Cardstatus") = mDsCard.Tables("Arcredithead").Rows(n)("Cardstatus")
                            dr("Totalall") = mDsCard.Tables("Arcredithead").Rows(n)("Totalall")
                            dr("Loan") = mDsCard.Tables("Arcredithead").Rows(n)("Loan")
                            dr("Interesting") = mDsCard.Tables("Arcredithead").Rows(n)("Interesting")
                            dr("Vat") = mDsCard.Tables("Arcredithead").Rows(n)("Vat")
                            ' The same newest-posted-instalment lookup as for regular cards,
                            ' against Arcreditdetail.
                            strsql = "Select * From Arcreditdetail "
                            strsql = strsql & " Where Contractno = " & SqlParamMark("Contractno") & " "
                            strsql = strsql & " And Status = 'Y' "
                            strsql = strsql & " Order By Item Desc "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strsql
                                .Connection = myConn
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Contractno", mDsCard.Tables("Arcredithead").Rows(n)("Contractno"))
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                ' Arcreditdetail names its remaining columns without underscores
                                ' (Allremain, Loanremain, Interresremain, Taxremain). They are
                                ' mapped onto the underscored View_arcard columns shared with the
                                ' other card kinds.
                                dr("Daypay") = mySqldr.Item("Daypay")
                                dr("Item") = mySqldr.Item("Item")
                                dr("All_remain") = mySqldr.Item("Allremain")
                                dr("Loan_remain") = mySqldr.Item("Loanremain")
                                dr("Interres_remain") = mySqldr.Item("Interresremain")
                                dr("Tax_remain") = mySqldr.Item("Taxremain")
                            Else
                                ' With no posted credit instalment, the remaining amounts again
                                ' default to the head's full amounts and Item to 0.
                                dr("Daypay") = "01/01/2550"
                                dr("Item") = 0
                                dr("All_remain") = mDsCard.Tables("Arcredithead").Rows(n)("Totalall")
                                dr("Loan_remain") = mDsCard.Tables("Arcredithead").Rows(n)("Loan")
                                dr("Interres_remain") = mDsCard.Tables("Arcredithead").Rows(n)("Interesting")
                                dr("Tax_remain") = mDsCard.Tables("Arcredithead").Rows(n)("Vat")
                            End If
                            ' Closed and cleared before the loan query so myConn is free for the
                            ' next Fill.
                            mySqldr.Close()
                            myCmd.Parameters.Clear()
                            mDs.Tables("View_arcard").Rows.Add(dr)
                        Next
                        '----------------------------------------------------------------------
                        '------------------------- Loan Card --------------------------------
                        '----------------------------------------------------------------------
                        strsql = "Select * From Loancardhead "
                        ' Loan contracts come from Loancardhead with the same customer, date
                        ' window and optional status filter.
                        strsql = strsql & " Where IDcard = " & SqlParamMark("IDcard") & " "
                        strsql = strsql & "  And Days Between " & SeekDate(mDate1) & " And " & SeekDate(TxtBeginday.DateTime) & "  "
                        If ComboCardstatus.SelectedIndex <> 0 Then
                            strsql = strsql & " And Cardstatus = '" & GetCardstatus() & "'  "
                        End If
                        strsql = strsql & " Order By IDcard "
                        Select Case myDatabasetype
                            Case 0 '--Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                            Case 1
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                            Case 2
                                myAdapter = New MySqlDataAdapter
                                myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                        End Select
                        myAdapter.SelectCommand.Parameters.AddWithValue("@IDcard", mDsArhistory.Tables("Arhistory").Rows(i)("IDcard"))
                        mDsCard = New DataSet
                        ' A new DataSet holds only this customer's loan heads, under the table
                        ' name Loancardhead.
                        myAdapter.Fill(mDsCard, "Loancardhead")
                        For n = 0 To mDsCard.Tables("Loancardhead").Rows.Count - 1
                            dr = mDs.Tables("View_arcard").NewRow
                            dr("Contractno") = mDsCard.Tables("Loancardhead").Rows(n)("Contractno")
                            dr("IDCard") = mDsCard.Tables("Loancardhead").Rows(n)("IDCard")
                            dr("Artitle") = mDsCard.Tables("Loancardhead").Rows(n)("Artitle")
                            dr("Arname") = mDsCard.Tables("Loancardhead").Rows(n)("Arname")
                            ' Loan heads supply no tax id or branch code, so these columns are
                            ' blank. The total is taken from the head's Price column, and
                            ' Interesting and Vat are 0.
                            dr("Artaxid") = ""
                            dr("Arbranchcode") = ""
                            dr("Days") = mDsCard.Tables("Loancardhead").Rows(n)("Days")
                            ' Cardtype 3 marks a loan contract.
                            dr("Cardtype") = 3
                            dr("Cardstatus") = mDsCard.Tables("Loancardhead").Rows(n)("Cardstatus")
                            dr("Totalall") = mDsCard.Tables("Loancardhead").Rows(n)("Price")
                            dr("Loan") = mDsCard.Tables("Loancardhead").Rows(n)("Loan")
                            dr("Interesting") = 0
                            dr("Vat") = 0
                            ' Loan detail rows have no Status filter, so the highest Item is taken
                            ' whatever its status.
                            strsql = "Select * From Loancarddetail "
                            strsql = strsql & " Where Contractno = " & SqlParamMark("Contractno") & " "
                            strsql = strsql & " Order By Item Desc "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strsql
                                .Connection = myConn
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Contractno", mDsCard.Tables("Loancardhead").Rows(n)("Contractno"))
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                dr("Daypay") = mySqldr.Item("Daypay")
                                dr("Item") = mySqldr.Item("Item")
                                ' Loancarddetail uses Totalremain and Interest_remain for the
                                ' total and interest remaining. There is no tax column, so
                                ' Tax_remain is 0.
                                dr("All_remain") = mySqldr.Item("Totalremain")
                                dr("Loan_remain") = mySqldr.Item("Loan_remain")
                                dr("Interres_remain") = mySqldr.Item("Interest_remain")
                                dr("Tax_remain") = 0
                            Else
                                ' With no loan detail row, the totals default to the head's Price
                                ' and Loan, and interest and tax remaining to 0.
                                dr("Daypay") = "01/01/2550"
                                dr("Item") = 0
                                dr("All_remain") = mDsCard.Tables("Loancardhead").Rows(n)("Price")
                                dr("Loan_remain") = mDsCard.Tables("Loancardhead").Rows(n)("Loan")
                                dr("Interres_remain") = 0
                                dr("Tax_remain") = 0
                            End If
                            mySqldr.Close()
                            myCmd.Parameters.Clear()
                            mDs.Tables("View_arcard").Rows.Add(dr)
                        Next
                        ' Progress advances once per customer, after all three card kinds have
                        ' been processed.
                        ProgressBar.Value = i
                    Next
                    ' Set to Maximum after the loop, since the last value assigned inside was the
                    ' count minus one.
                    ProgressBar.Value = ProgressBar.Maximum
                    If mChkprintdata = "P" Then
                        ' The empty check counts contract rows in View_arcard, not customers.
                        ' Customers with no card in the window do not prevent the warning.
                        If mDs.Tables("View_arcard").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    mReportPath = myReportPath & Rep_CardStatus
                    With report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportPath)
                        .Compile()
                        ' Showcondition carries the date label and date. Showcondition2 carries
                        ' the code range and the chosen card status, which this template has
                        ' beyond the common variables.
                        .Item("Showcondition") = LbBeginday.Text & "  " & TxtBeginday.Text
                        .Item("Showcondition2") = LbBegin1.Text & ": " & TxtCodebegin1.Text & "  " & _
                            LbEnd1.Text & " : " & TxtCodeend1.Text & "    " & LbStatuscard.Text & ": " & ComboCardstatus.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .Item("Showtitle") = RadioButton16.Text
                        .RegData(mDs)
                        If mChkprintdata = "P" Then
                            ' The bar is reset to 0 after Show or Design returns, in both modes.
                            .Show()
                            ProgressBar.Value = 0
                        Else
                            .Design()
                            ProgressBar.Value = 0
                        End If
                    End With
                End If
                ' Secure report: built like the card-status report, but each selected customer's
                ' IDcard is looked up as SecuID in the secure table of each card kind. The rows
                ' list contracts where the customer appears in that table. The number, title and
                ' name on each row come from the secure row, not from the contract head.
                If RadioButton17.Checked Then
                    ' Same empty-shaped View_arcard fill as the card-status report, giving the
                    ' column layout that the rows below are appended to.
                    strsql = "Select View_arcard.*, Cardstatus As Cardtype From View_arcard "
                    strsql = strsql & " Where Contractno = 'XXXXBLANKXXXX' "
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    mDs = New DataSet
                    myAdapter.Fill(mDs, "View_arcard")
                    strsql = "Select * From Arhistory "
                    If TxtCodebegin1.Text <> "" And TxtCodeend1.Text <> "" Then
                        ' The same three-way customer filter as the card-status report, driven by
                        ' which code boxes have text.
                        strsql = strsql & " Where IDCard Between " & SqlParamMark("Codebegin") & " And " & SqlParamMark("Codeend") & " "
                    ElseIf TxtCodebegin1.Text = "" And TxtCodeend1.Text <> "" Then
                        strsql = strsql & " Where IDCard =" & SqlParamMark("Codeend") & " "
                    ElseIf TxtCodebegin1.Text <> "" And TxtCodeend1.Text = "" Then
                        strsql = strsql & " Where IDCard =" & SqlParamMark("Codebegin") & " "
                    End If
                    strsql = strsql & " Order By IDCard"
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    ' Parameters are added only for non-empty boxes, begin before end, to match
                    ' the marks emitted above.
                    If TxtCodebegin1.Text <> "" Then myAdapter.SelectCommand.Parameters.AddWithValue("@Codebegin", TxtCodebegin1.Text)
                    If TxtCodeend1.Text <> "" Then myAdapter.SelectCommand.Parameters.AddWithValue("@Codeend", TxtCodeend1.Text)
                    Dim mDsArhistory As DataSet
                    mDsArhistory = New DataSet
                    myAdapter.Fill(mDsArhistory, "Arhistory")
                    ' The implicitly converted lower date bound, as in the card-status report.
                    Dim mDate1 As Date = "01/01/2550"
                    ProgressBar.Maximum = mDsArhistory.Tables("Arhistory").Rows.Count
                    ProgressBar.Minimum = 0
                    For i = 0 To mDsArhistory.Tables("Arhistory").Rows.Count - 1
                        '---------------------------------------------------------------------
                        '------------------------- Secure + ID -------------------------------
                        '---------------------------------------------------------------------  
                        strsql = "Select Arcardhead.*, Arcardsecure.SecuID, Arcardsecure.Secutitle, Arcardsecure.Secuname, Arcardsecure.Relations "
                        ' Because of the inner join, only contracts with a matching Arcardsecure
                        ' row are returned. A contract with two secure rows for the same SecuID
                        ' appears twice.
                        strsql = strsql & "  FROM Arcardhead INNER JOIN Arcardsecure ON Arcardhead.Contractno = Arcardsecure.Contractno "
                        strsql = strsql & " Where Arcardsecure.SecuID = " & SqlParamMark("SecuID") & " "
                        ' The date window and status filter apply to the head table's columns,
                        ' both qualified with Arcardhead.
                        strsql = strsql & "  And Arcardhead.Days Between " & SeekDate(mDate1) & " And " & SeekDate(TxtBeginday.DateTime) & "  "
                        If ComboCardstatus.SelectedIndex <> 0 Then
                            strsql = strsql & " And Arcardhead.Cardstatus = '" & GetCardstatus() & "'  "
                        End If
                        strsql = strsql & " Order By Arcardhead.IDcard "
                        Select Case myDatabasetype
                            Case 0 '--Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                            Case 1
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                            Case 2
                                myAdapter = New MySqlDataAdapter
                                myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                        End Select
                        ' The customer's IDcard is matched against SecuID, not against the head's
                        ' own IDcard.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@SecuID", mDsArhistory.Tables("Arhistory").Rows(i)("IDcard"))
                        Dim mDsArCard As DataSet
                        mDsArCard = New DataSet
                        ' The joined rows are filled under the name Arcardhead and carry the head
                        ' columns plus the secure columns selected above.
                        myAdapter.Fill(mDsArCard, "Arcardhead")
                        For n = 0 To mDsArCard.Tables("Arcardhead").Rows.Count - 1
                            dr = mDs.Tables("View_arcard").NewRow
                            dr("Contractno") = mDsArCard.Tables("Arcardhead").Rows(n)("Contractno")
                            ' IDCard, Artitle and Arname come from the secure columns, so the
                            ' report shows the person found in the secure table rather than the
                            ' contract holder.
                            dr("IDCard") = mDsArCard.Tables("Arcardhead").Rows(n)("SecuID")
                            dr("Artitle") = mDsArCard.Tables("Arcardhead").Rows(n)("Secutitle")
                            dr("Arname") = mDsArCard.Tables("Arcardhead").Rows(n)("Secuname")
                            dr("Artaxid") = ""
                            dr("Arbranchcode") = ""
                            dr("Days") = mDsArCard.Tables("Arcardhead").Rows(n)("Days")
                            ' Regular contracts found through the secure table still get Cardtype
                            ' 1.
                            dr("Cardtype") = 1
                            dr("Cardstatus") = mDsArCard.Tables("Arcardhead").Rows(n)("Cardstatus")
                            dr("Totalall") = mDsArCard.Tables("Arcardhead").Rows(n)("Totalall")
                            dr("Loan") = mDsArCard.Tables("Arcardhead").Rows(n)("Loan")
                            dr("Interesting") = mDsArCard.Tables("Arcardhead").Rows(n)("Interesting")
                            dr("Vat") = mDsArCard.Tables("Arcardhead").Rows(n)("Vat")
                            ' The newest posted regular instalment, looked up exactly as in the
                            ' card-status report.
                            strsql = "Select * From Arcarddetail "
                            strsql = strsql & " Where Contractno = " & SqlParamMark("Contractno") & " "
                            strsql = strsql & " And Status = 'Y' "
                            strsql = strsql & " Order By Item Desc "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strsql
                                .Connection = myConn
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Contractno", mDsArCard.Tables("Arcardhead").Rows(n)("Contractno"))
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                ' Underscored column names, as in Arcarddetail.
                                dr("Daypay") = mySqldr.Item("Daypay")
                                dr("Item") = mySqldr.Item("Item")
                                dr("All_remain") = mySqldr.Item("All_remain")
                                dr("Loan_remain") = mySqldr.Item("Loan_remain")
                                dr("Interres_remain") = mySqldr.Item("Interres_remain")
                                dr("Tax_remain") = mySqldr.Item("Tax_remain")
                            Else
                                ' Defaults for a contract with no posted instalment: Item 0 and
                                ' remaining amounts equal to the head's amounts.
                                dr("Daypay") = "01/01/2550"
                                dr("Item") = 0
                                dr("All_remain") = mDsArCard.Tables("Arcardhead").Rows(n)("Totalall")
                                dr("Loan_remain") = mDsArCard.Tables("Arcardhead").Rows(n)("Loan")
                                dr("Interres_remain") = mDsArCard.Tables("Arcardhead").Rows(n)("Interesting")
                                dr("Tax_remain") = mDsArCard.Tables("Arcardhead").Rows(n)("Vat")
                            End If
                            ' Closed before the next query on myConn.
                            mySqldr.Close()
                            myCmd.Parameters.Clear()
                            mDs.Tables("View_arcard").Rows.Add(dr)
                        Next
                        '---------------------------------------------------------------------
                        '------------------------- Secure + ID -------------------------------
                        '---------------------------------------------------------------------  
                        strsql = "SELECT Arcredithead.*, Arcreditsecure.SecuID, Arcreditsecure.Secutitle, Arcreditsecure.Secuname, Arcreditsecure.Relations "
                        ' Credit contracts are reached through Arcreditsecure on Contractno, with
                        ' the same inner-join rule as the regular cards.
                        strsql = strsql & "  FROM Arcredithead INNER JOIN "
                        strsql = strsql & "  Arcreditsecure ON Arcredithead.Contractno = Arcreditsecure.Contractno "
                        strsql = strsql & " Where Arcreditsecure.SecuID = " & SqlParamMark("SecuID") & " "
                        strsql = strsql & "  And Days Between " & SeekDate(mDate1) & " And " & SeekDate(TxtBeginday.DateTime) & "  "
                        If ComboCardstatus.SelectedIndex <> 0 Then
                            strsql = strsql & " And Arcredithead.Cardstatus = '" & GetCardstatus() & "'  "
                        End If
                        strsql = strsql & " Order By Arcredithead.IDcard "
                        Select Case myDatabasetype
                            Case 0 '--Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                            Case 1
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                            Case 2
                                myAdapter = New MySqlDataAdapter
                                myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                        End Select
                        ' SecuID is bound from the current customer's IDcard.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@SecuID", mDsArhistory.Tables("Arhistory").Rows(i)("IDcard"))
                        mDsArCard = New DataSet
                        myAdapter.Fill(mDsArCard, "Arcredithead")
                        For n = 0 To mDsArCard.Tables("Arcredithead").Rows.Count - 1
                            dr = mDs.Tables("View_arcard").NewRow
                            dr("Contractno") = mDsArCard.Tables("Arcredithead").Rows(n)("Contractno")
                            ' The number, title and name on the row come from the credit secure
                            ' row.
                            dr("IDCard") = mDsArCard.Tables("Arcredithead").Rows(n)("SecuID")
                            dr("Artitle") = mDsArCard.Tables("Arcredithead").Rows(n)("Secutitle")
                            dr("Arname") = mDsArCard.Tables("Arcredithead").Rows(n)("Secuname")
                            dr("Artaxid") = ""
                            dr("Arbranchcode") = ""
                            dr("Days") = mDsArCard.Tables("Arcredithead").Rows(n)("Days")
                            ' Credit contracts keep Cardtype 2 here as well.
                            dr("Cardtype") = 2
                            dr("Cardstatus") = mDsArCard.Tables("Arcredithead").Rows(n)("Cardstatus")
                            dr("Totalall") = mDsArCard.Tables("Arcredithead").Rows(n)("Totalall")
                            dr("Loan") = mDsArCard.Tables("Arcredithead").Rows(n)("Loan")
                            dr("Interesting") = mDsArCard.Tables("Arcredithead").Rows(n)("Interesting")
                            dr("Vat") = mDsArCard.Tables("Arcredithead").Rows(n)("Vat")
                            strsql = "Select * From Arcreditdetail "
                            strsql = strsql & " Where Contractno = " & SqlParamMark("Contractno") & " "
                            strsql = strsql & " And Status = 'Y' "
                            strsql = strsql & " Order By Item Desc "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strsql
                                .Connection = myConn
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Contractno", mDsArCard.Tables("Arcredithead").Rows(n)("Contractno"))
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                dr("Daypay") = mySqldr.Item("Daypay")
                                dr("Item") = mySqldr.Item("Item")
                                ' Credit detail columns without underscores, mapped as in the
                                ' card-status report.
                                dr("All_remain") = mySqldr.Item("Allremain")
                                dr("Loan_remain") = mySqldr.Item("Loanremain")
                                dr("Interres_remain") = mySqldr.Item("Interresremain")
                                dr("Tax_remain") = mySqldr.Item("Taxremain")
                            Else
                                dr("Daypay") = "01/01/2550"
                                dr("Item") = 0
                                dr("All_remain") = mDsArCard.Tables("Arcredithead").Rows(n)("Totalall")
                                dr("Loan_remain") = mDsArCard.Tables("Arcredithead").Rows(n)("Loan")
                                dr("Interres_remain") = mDsArCard.Tables("Arcredithead").Rows(n)("Interesting")
                                dr("Tax_remain") = mDsArCard.Tables("Arcredithead").Rows(n)("Vat")
                            End If
                            ' Reader closed and parameters cleared before the loan query.
                            mySqldr.Close()
                            myCmd.Parameters.Clear()
                            mDs.Tables("View_arcard").Rows.Add(dr)
                        Next
                        '---------------------------------------------------------------------
                        '------------------------- Secure + ID -------------------------------
                        '---------------------------------------------------------------------  
                        strsql = " SELECT Loancardhead.*, Loancardsecure.SecuID, Loancardsecure.Secutitle, Loancardsecure.Secuname, Loancardsecure.Relations "
                        ' Loan contracts are reached through Loancardsecure on Contractno.
                        strsql = strsql & " FROM Loancardhead INNER JOIN Loancardsecure ON Loancardhead.Contractno = Loancardsecure.Contractno "
                        strsql = strsql & " Where Loancardsecure.SecuID = " & SqlParamMark("SecuID") & " "
                        strsql = strsql & "  And Loancardhead.Days Between " & SeekDate(mDate1) & " And " & SeekDate(TxtBeginday.DateTime) & "  "
                        If ComboCardstatus.SelectedIndex <> 0 Then
                            strsql = strsql & " And Loancardhead.Cardstatus = '" & GetCardstatus() & "'  "
                        End If
                        strsql = strsql & " Order By Loancardhead.IDcard "
                        Select Case myDatabasetype
                            Case 0 '--Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                            Case 1
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                            Case 2
                                myAdapter = New MySqlDataAdapter
                                myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                        End Select
                        ' The same customer IDcard is bound as SecuID for the loan query.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@SecuID", mDsArhistory.Tables("Arhistory").Rows(i)("IDcard"))
                        mDsArCard = New DataSet
                        myAdapter.Fill(mDsArCard, "Loancardhead")
                        For n = 0 To mDsArCard.Tables("Loancardhead").Rows.Count - 1
                            dr = mDs.Tables("View_arcard").NewRow
                            dr("Contractno") = mDsArCard.Tables("Loancardhead").Rows(n)("Contractno")
                            ' The number, title and name on the row come from the loan secure row.
                            dr("IDCard") = mDsArCard.Tables("Loancardhead").Rows(n)("SecuID")
                            dr("Artitle") = mDsArCard.Tables("Loancardhead").Rows(n)("Secutitle")
                            dr("Arname") = mDsArCard.Tables("Loancardhead").Rows(n)("Secuname")
                            dr("Artaxid") = ""
                            dr("Arbranchcode") = ""
                            dr("Days") = mDsArCard.Tables("Loancardhead").Rows(n)("Days")
                            dr("Cardtype") = 3
                            dr("Cardstatus") = mDsArCard.Tables("Loancardhead").Rows(n)("Cardstatus")
                            ' The loan total comes from Price, with Interesting and Vat set to 0,
                            ' as in the card-status report.
                            dr("Totalall") = mDsArCard.Tables("Loancardhead").Rows(n)("Price")
                            dr("Loan") = mDsArCard.Tables("Loancardhead").Rows(n)("Loan")
                            dr("Interesting") = 0
                            dr("Vat") = 0
                            ' Loan details are read without a Status filter, so the newest row by
                            ' Item is used.
                            strsql = "Select * From Loancarddetail "
                            strsql = strsql & " Where Contractno = " & SqlParamMark("Contractno") & " "
                            strsql = strsql & " Order By Item Desc "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strsql
                                .Connection = myConn
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Contractno", mDsArCard.Tables("Loancardhead").Rows(n)("Contractno"))
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                dr("Daypay") = mySqldr.Item("Daypay")
                                dr("Item") = mySqldr.Item("Item")
                                ' Loan detail column names Totalremain and Interest_remain are
                                ' mapped onto the shared remaining columns. Tax remaining is 0.
                                dr("All_remain") = mySqldr.Item("Totalremain")
                                dr("Loan_remain") = mySqldr.Item("Loan_remain")
                                dr("Interres_remain") = mySqldr.Item("Interest_remain")
                                dr("Tax_remain") = 0
                            Else
                                dr("Daypay") = "01/01/2550"
                                dr("Item") = 0
                                dr("All_remain") = mDsArCard.Tables("Loancardhead").Rows(n)("Price")
                                dr("Loan_remain") = mDsArCard.Tables("Loancardhead").Rows(n)("Loan")
                                dr("Interres_remain") = 0
                                dr("Tax_remain") = 0
                            End If
                            ' Closed before the next customer's queries run on myConn.
                            mySqldr.Close()
                            myCmd.Parameters.Clear()
                            mDs.Tables("View_arcard").Rows.Add(dr)
                        Next
                        ' Progress advances once per customer.
                        ProgressBar.Value = i
                    Next
                    ' The bar is set to full before the empty check and the report build.
                    ProgressBar.Value = ProgressBar.Maximum
                    If mChkprintdata = "P" Then
                        ' The empty check counts appended contract rows, and applies only in
                        ' preview mode.
                        If mDs.Tables("View_arcard").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    ' The secure template uses the same two condition variables as the card-status
                    ' report.
                    mReportPath = myReportPath & Rep_SecureCardStatus
                    With report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportPath)
                        .Compile()
                        .Item("Showcondition") = LbBeginday.Text & "  " & TxtBeginday.Text
                        .Item("Showcondition2") = LbBegin1.Text & ": " & TxtCodebegin1.Text & "  " & _
                            LbEnd1.Text & " : " & TxtCodeend1.Text & "    " & LbStatuscard.Text & ": " & ComboCardstatus.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        ' The title comes from RadioButton17's caption.
                        .Item("Showtitle") = RadioButton17.Text
                        .RegData(mDs)
                        If mChkprintdata = "P" Then
                            .Show()
                            ' The bar is reset after the report window returns.
                            ProgressBar.Value = 0
                        Else
                            .Design()
                            ProgressBar.Value = 0
                        End If
                    End With
                End If
            ElseIf TabControl.SelectedIndex = 1 Then
                ''------------------------------------------
                '--------------- Detail -------------------
                ''------------------------------------------
                If RadioButton8.Checked Then
                    ' The detail tab repeats the first tab's ID-range query, reading the boxes
                    ' that end in 2 and using the detail template.
                    strsql = "Select * From Arhistory "
                    strsql = strsql & " Where IDCard Between " & SqlParamMark("Codebegin") & " And " & _
                        SqlParamMark("Codeend") & " "
                    strsql = strsql & " Order By IDCard"
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    ' Begin before end, matching the mark order for OleDb.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Codebegin", TxtCodebegin2.Text)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Codeend", TxtCodeend2.Text)
                    mDs = New DataSet
                    myAdapter.Fill(mDs, "Arhistory")
                    If mChkprintdata = "P" Then
                        If mDs.Tables("Arhistory").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    mReportPath = myReportPath & Rep_DetailID
                    With report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportPath)
                        .Compile()
                        ' The label texts come from the first tab's controls, while the values
                        ' come from this tab's boxes.
                        .Item("Showcondition") = LbBegin1.Text & ": " & TxtCodebegin2.Text & "  " & _
                            LbEnd1.Text & ": " & TxtCodeend2.Text & " "
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .Item("Showtitle") = RadioButton8.Text
                        .RegData(mDs)
                        If mChkprintdata = "P" Then
                            ' Preview or designer, chosen by mChkprintdata as in the other
                            ' branches.
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                End If
                ' Detail by name: partial match on Arname from TxtNamebegin2, sorted by name.
                If RadioButton9.Checked Then
                    strsql = "Select * From Arhistory "
                    strsql = strsql & " Where Arname LIKE " & SqlParamMark("Name") & " "
                    strsql = strsql & " Order By Arname"
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    ' Wrapped in % on both sides. An empty box matches every non-null Arname.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Name", "%" & TxtNamebegin2.Text & "%")
                    mDs = New DataSet
                    myAdapter.Fill(mDs, "Arhistory")
                    If mChkprintdata = "P" Then
                        If mDs.Tables("Arhistory").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    mReportPath = myReportPath & Rep_Detailname
                    With report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportPath)
                        .Compile()
                        .Item("Showcondition") = LbNamebegin2.Text & ": " & TxtNamebegin2.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .Item("Showtitle") = RadioButton9.Text
                        .RegData(mDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                End If
                ' Detail by level range, using the first character of each of this tab's level
                ' combos.
                If RadioButton10.Checked Then
                    strsql = "Select * From Arhistory "
                    strsql = strsql & " Where Arlevel Between " & SqlParamMark("Levelbegin") & " And " & _
                        SqlParamMark("Levelend") & " "
                    strsql = strsql & " Order By IDCard"
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    ' The begin bound is added before the end bound, matching the two marks for
                    ' OleDb.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Levelbegin", Mid(ComboLevelbegin2.Text, 1, 1))
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Levelend", Mid(ComboLevelend2.Text, 1, 1))
                    mDs = New DataSet
                    myAdapter.Fill(mDs, "Arhistory")
                    If mChkprintdata = "P" Then
                        If mDs.Tables("Arhistory").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    mReportPath = myReportPath & Rep_DetailLevel
                    With report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportPath)
                        .Compile()
                        .Item("Showcondition") = LbLevelbegin2.Text & ": " & ComboLevelbegin2.Text & "  " & _
                            LbLevelend2.Text & ": " & ComboLevelend2.Text & " "
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .Item("Showtitle") = RadioButton10.Text
                        .RegData(mDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                End If
                ' Detail birthday list: rows whose Arbirthday month equals the chosen month, in
                ' any year.
                If RadioButton11.Checked Then
                    strsql = "Select * From Arhistory "
                    strsql = strsql & " Where Month(Arbirthday)=" & SqlParamMark("Month") & ""
                    strsql = strsql & " Order By IDCard"
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    ' The first two characters of ComboMonth2 give the month, for example "11 …"
                    ' gives 11. Non-numeric text gives 0 and matches nothing.
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Month", CInt(Val(Mid(ComboMonth2.Text, 1, 2))))
                    mDs = New DataSet
                    myAdapter.Fill(mDs, "Arhistory")
                    If mChkprintdata = "P" Then
                        If mDs.Tables("Arhistory").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    mReportPath = myReportPath & Rep_DetailBirthday
                    With report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportPath)
                        .Compile()
                        .Item("Showcondition") = LbMonth2.Text & ": " & ComboMonth2.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .Item("Showtitle") = RadioButton11.Text
                        .RegData(mDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                End If
            ElseIf TabControl.SelectedIndex = 2 Then
                ''------------------------------------------
                ''------------- Analysis -------------------
                ''------------------------------------------
                If RadioButton12.Checked Then
                    ' The summary reports need a two-column table of category and Amount.
                    ' Selecting the category column with Arage aliased as Amount, filtered on a
                    ' fixed IDCard, gives that layout. The counts are then appended as rows.
                    strsql = "SELECT Arlevel,Arage As Amount"
                    strsql = strsql & " FROM  Arhistory "
                    strsql = strsql & " Where IDCard ='XXXXBLANKXXXX' "
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    mDs = New DataSet
                    myAdapter.Fill(mDs, "Arhistory")
                    ' Holds the count for one category. It is reset to 0 on each pass so a missing
                    ' value cannot carry over.
                    Dim mMemamount As Decimal
                    ' One COUNT query per level 1 to 4. The level is written into the SQL as a
                    ' quoted digit, so i = 2 gives "Where ArLevel = '2'". Rows with any other
                    ' level are not counted.
                    For i = 1 To 4
                        mMemamount = 0
                        strsql = "Select  Count(IDCard) As Amount From Arhistory "
                        strsql = strsql & " Where ArLevel = '" & i & "'"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strsql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        ' A COUNT without GROUP BY returns one row even when nothing matches, so
                        ' HasRows is true and mMemamount receives the count, 0 included.
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            mMemamount = mySqldr.Item("Amount")
                        End If
                        ' Closed before the next pass's ExecuteReader on the same connection.
                        mySqldr.Close()
                        ' One row per level. For example, 12 customers at level 3 give the row (3,
                        ' 12), and the table ends with four rows in level order.
                        dr = mDs.Tables("Arhistory").NewRow
                        dr("Arlevel") = i
                        dr("Amount") = mMemamount
                        mDs.Tables("Arhistory").Rows.Add(dr)
                    Next
                    If mChkprintdata = "P" Then
                        If mDs.Tables("Arhistory").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    ' The level summary template is loaded, with an empty condition line.
                    mReportPath = myReportPath & Rep_AnalysisLevel
                    With report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportPath)
                        .Compile()
                        .Item("Showcondition") = ""
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .Item("Showtitle") = RadioButton12.Text
                        .RegData(mDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                End If
                ' Summary by Arhome: counts for the codes 1 to 4, built the same way as the level
                ' summary.
                If RadioButton13.Checked Then
                    strsql = "SELECT Arhome,Arage As Amount"
                    strsql = strsql & " FROM  Arhistory "
                    strsql = strsql & " Where IDCard ='XXXXBLANKXXXX' "
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    mDs = New DataSet
                    myAdapter.Fill(mDs, "Arhistory")
                    Dim mMemamount As Decimal
                    ' Each pass counts rows whose Arhome equals the quoted digit i.
                    For i = 1 To 4
                        mMemamount = 0
                        strsql = "Select  Count(IDCard) As Amount From Arhistory "
                        strsql = strsql & " Where Arhome = '" & i & "'"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strsql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            mMemamount = mySqldr.Item("Amount")
                        End If
                        mySqldr.Close()
                        ' One row per Arhome code with its count.
                        dr = mDs.Tables("Arhistory").NewRow
                        dr("Arhome") = i
                        dr("Amount") = mMemamount
                        mDs.Tables("Arhistory").Rows.Add(dr)
                    Next
                    If mChkprintdata = "P" Then
                        If mDs.Tables("Arhistory").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    ' Only the title, company and printer variables are set for this template.
                    mReportPath = myReportPath & Rep_AnalysisArHome
                    With report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportPath)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .Item("Showtitle") = RadioButton13.Text
                        .RegData(mDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                End If
                ' Summary by sex: two counts, one per value of Arsex.
                If RadioButton14.Checked Then
                    strsql = "SELECT Arsex,Arage As Amount"
                    strsql = strsql & " FROM  Arhistory "
                    strsql = strsql & " Where IDCard ='XXXXBLANKXXXX' "
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    mDs = New DataSet
                    myAdapter.Fill(mDs, "Arhistory")
                    Dim mMemamount As Decimal
                    ' mSex starts as "M" and is switched to "F" after the first row, so the two
                    ' passes count M and then F. i only sets how many passes run.
                    Dim mSex As String = "M"
                    For i = 1 To 2
                        mMemamount = 0
                        strsql = "Select  Count(IDCard) As Amount From Arhistory "
                        ' The letter is quoted into the SQL, so the first pass reads "Where Arsex
                        ' = 'M'".
                        strsql = strsql & " Where Arsex = '" & mSex & "'"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strsql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            mMemamount = mySqldr.Item("Amount")
                        End If
                        mySqldr.Close()
                        ' The row records the letter just counted, before mSex is switched.
                        dr = mDs.Tables("Arhistory").NewRow
                        dr("Arsex") = mSex
                        dr("Amount") = mMemamount
                        mDs.Tables("Arhistory").Rows.Add(dr)
                        mSex = "F"
                    Next
                    If mChkprintdata = "P" Then
                        If mDs.Tables("Arhistory").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    ' The sex summary template gets the same common variables as the Arhome
                    ' summary.
                    mReportPath = myReportPath & Rep_AnalysisSex
                    With report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportPath)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .Item("Showtitle") = RadioButton14.Text
                        .RegData(mDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                End If
                ' Summary by marriage status: counts for the codes 1 to 3.
                If RadioButton15.Checked Then
                    strsql = "SELECT Armarriestatus,Arage As Amount"
                    strsql = strsql & " FROM  Arhistory "
                    strsql = strsql & " Where IDCard ='XXXXBLANKXXXX' "
                    Select Case myDatabasetype
                        Case 0 '--Access
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                    End Select
                    mDs = New DataSet
                    myAdapter.Fill(mDs, "Arhistory")
                    Dim mMemamount As Decimal
                    For i = 1 To 3
                        mMemamount = 0
                        strsql = "Select  Count(IDCard) As Amount From Arhistory "
                        ' Each pass counts rows whose Armarriestatus equals the quoted digit i.
                        strsql = strsql & " Where Armarriestatus = '" & i & "'"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strsql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            mMemamount = mySqldr.Item("Amount")
                        End If
                        mySqldr.Close()
                        ' One row per status code with its count, three rows in all.
                        dr = mDs.Tables("Arhistory").NewRow
                        dr("Armarriestatus") = i
                        dr("Amount") = mMemamount
                        mDs.Tables("Arhistory").Rows.Add(dr)
                    Next
                    If mChkprintdata = "P" Then
                        If mDs.Tables("Arhistory").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    ' The marriage-status summary template is loaded and shown or designed like
                    ' the others.
                    mReportPath = myReportPath & Rep_AnalysisMarriesstatus
                    With report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportPath)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .Item("Showtitle") = RadioButton15.Text
                        .RegData(mDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                End If
            End If
            mySqldr.Close()
            ' Closes the connection after the report window returns on the normal path.
            myConn.Close()
        Catch ex As Exception
            ' Any failure in a query, Fill, template load or compile ends up here. The user sees
            ' mErrorMsg followed by the exception message, and the report is not shown.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs on every exit, including the early Exit Sub calls and exceptions. Close on an
            ' already closed ADO.NET connection raises no error, so closing again here after the
            ' earlier Close calls does not fail.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

End Class
