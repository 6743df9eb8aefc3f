Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_repvehiclereg
    ''' <summary>
    ''' Builds and shows one of eleven vehicle reports, chosen by whichever RadioButton is checked.
    ''' mChkprintdata "P" previews the report, and any other value opens it in the designer. Each
    ''' branch clears mParams, builds its SQL through SqlParam, fills mDataset, loads its .mrt file
    ''' from myReportPath, and passes the filter text and company details in as report variables.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' mDataset is the data handed to the report in whichever branch runs. Each branch replaces
        ' it with a new DataSet before filling it, so no rows from an earlier query carry over
        ' into the report.
        Dim mDataset As DataSet
        Dim mySqlStr As String
        Dim myRpt As Stimulsoft.Report.StiReport
        Dim mFile As String
        ' mDocumentdataset is used only by the RadioButton2 branch. There it holds the list of
        ' vehicles the loop walks, kept apart from mDataset so the document rows appended to
        ' mDataset never mix with the vehicles being iterated.
        Dim mDocumentdataset As DataSet
        ' myNewrow is the row built for each document record in the RadioButton2 loop. It is
        ' created from mDataset's table, so it already has every column of that table's layout.
        Dim myNewrow As DataRow
        Dim mFilename As String
        Dim mDocumentdataset1 As DataSet
        Dim mFilename1 As String
        ' ia is the row index in two loops: the per-vehicle document loop of RadioButton2 and the
        ' elapsed-time loop of RadioButton8.
        Dim ia As Integer
        Dim mTitle As String
        Dim mFilename2 As String
        Dim mFilename3 As String
        Dim mFilename4 As String
        Dim mFilename5 As String
        Dim mFilename6 As String
        Dim mFilename7 As String
        Dim mFilename8 As String
        ' mParams holds the values for the placeholders that SqlParam writes into the SQL text, in
        ' the order they were written. SetSqlParams later binds them to the command in that same
        ' order, so list order and text order must agree.
        Dim mParams As New List(Of Object)

        ' The permission check runs before any connection is opened. Previewing needs mCanprint
        ' and designing needs mCandesign; "N" in the relevant one ends the call without a message.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If
        ' 0 is OleDb, 1 is SQL Server and 2 is MySQL. The same number picks the adapter and
        ' command type in every branch below, so myStrConn must suit the chosen provider.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        ' myRpt is created once, before the Try. Whichever branch runs loads its own .mrt layout
        ' into this same object, sets its variables, registers the data and shows it.
        myRpt = New Stimulsoft.Report.StiReport
        ' Every branch reassigns mySqlStr with "=" before appending conditions, so a query always
        ' starts from a fresh statement rather than from this empty value.
        mySqlStr = ""
        Try
            ' The wait cursor stays up while connecting, querying and loading the report. The
            ' not-found paths and the Finally block put it back.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' ADO.NET does not allow ConnectionString to change on an open connection, so a
                ' connection left open is closed first.
                If .State = ConnectionState.Open Then .Close()
                ' myStrConn is read again on every call, so a connection string changed elsewhere
                ' takes effect the next time a report is printed.
                .ConnectionString = myStrConn
                ' The connection stays open for the whole call. DataAdapter.Fill leaves a
                ' connection open if it found it open, so every query in the chosen branch runs on
                ' this one connection, including the readers opened per vehicle in RadioButton2.
                .Open()
            End With

            ' Each report is tested with its own If rather than ElseIf. Every branch resets
            ' mParams and builds a new mDataset before using them, and loads its layout into the
            ' shared myRpt.
            If RadioButton1.Checked = True Then
                ' Clearing first makes the placeholder numbering for this query start again at @p0
                ' for SQL Server and MySQL, and leaves no stale values for OleDb's positional "?"
                ' marks.
                mParams.Clear()
                ' Excludes vehicles with an empty machine number, and gives the optional filters a
                ' Where clause to append "And" conditions to.
                mySqlStr = " Select * From Vehiclereg Where  Vehicle_machineno <> '' "
                ' Index 0 of each filter combo applies no filter; any other selection adds a
                ' condition.
                If ComboLocation.SelectedIndex <> 0 Then
                    ' The value matched is the result of GetLocationcode(), not the combo text.
                    mySqlStr = mySqlStr & " And Locationcode =" & SqlParam(mParams, GetLocationcode()) & " "
                End If
                ' With both boxes set, the filter is a Between range that includes both ends. With
                ' only one box set, it is an exact match on that value. With neither set, there is
                ' no machine-number filter. The box text is passed as the value, and the
                ' comparison follows the column's type.
                If TxtMultibegin.Text <> "" And TxtTxtMultiend.Text <> "" Then
                    ' The begin value is added before the end value. With SQL Server and no
                    ' location filter, begin "A100" and end "A200" become "Between @p0 And @p1";
                    ' after a location filter they become "@p1 And @p2". Each number depends on
                    ' how many SqlParam calls came before it.
                    mySqlStr = mySqlStr & " And Vehicle_machineno Between " & SqlParam(mParams, TxtMultibegin.Text) & " And " & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text = "" And TxtTxtMultiend.Text <> "" Then
                    ' With only the end box filled, that value is treated as a single machine
                    ' number to match exactly, not as an upper bound.
                    mySqlStr = mySqlStr & " And Vehicle_machineno =" & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text <> "" And TxtTxtMultiend.Text = "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno =" & SqlParam(mParams, TxtMultibegin.Text) & " "
                End If
                If ComboVehicle_status.SelectedIndex <> 0 Then
                    ' Only the first character of the combo text is matched. Each item must
                    ' therefore start with the stored code; for example, an item whose text begins
                    ' "1" matches Vehicle_status "1".
                    mySqlStr = mySqlStr & " And Vehicle_status =" & SqlParam(mParams, Microsoft.VisualBasic.Mid(ComboVehicle_status.Text, 1, 1)) & " "
                End If
                If ComboStatus.SelectedIndex <> 0 Then
                    mySqlStr = mySqlStr & " And Status =" & SqlParam(mParams, Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1)) & " "
                End If
                ' ORDER BY is appended after all the optional conditions, so it always ends the
                ' statement whichever filters were added.
                mySqlStr = mySqlStr & " Order by Vehicle_machineno "

                ' The adapter and command classes follow myDatabasetype, the same number that
                ' chose the connection class at the start. Each provider's command constructor
                ' takes its own connection type, so the two choices have to stay in step.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlStr, myConn)
                End Select
                ' Parameters are bound once the SelectCommand exists and before Fill, because Fill
                ' runs the command with whatever is bound at that moment.
                SetSqlParams(myAdapter.SelectCommand, mParams)

                mDataset = New DataSet
                ' Fill creates a table named Vehiclereg in the new DataSet. The row-count check
                ' and RegData below both reach it through that name.
                myAdapter.Fill(mDataset, "Vehiclereg")

                ' Only a preview stops on an empty result. In design mode the designer still opens
                ' with zero rows.
                If mChkprintdata = "P" Then
                    ' The count is the number of vehicles that passed every filter. Zero means the
                    ' chosen filter combination matched nothing.
                    If mDataset.Tables("Vehiclereg").Rows.Count = 0 Then
                        ' The cursor is reset before the message box so the box does not appear
                        ' under the wait cursor. Finally closes the connection again after Exit
                        ' Sub; calling Close on an already closed ADO.NET connection does nothing.
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' Each report has a fixed .mrt file name under myReportPath. Renaming a layout
                ' file means changing the matching line in its branch.
                mFile = myReportPath & "\Rep_vehicleregbymachineno.mrt"
                myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myRpt.Load(mFile)
                ' Report variables are assigned only after Compile(), on the compiled report.
                myRpt.Compile()
                ' Showcondition echoes the filters onto the report by joining each label caption
                ' with its box or combo text, two spaces apart. A combo left at index 0 still adds
                ' its current text, even though no condition was added for it.
                myRpt("Showcondition") = LbVehicle_machineno.Text & "  " & TxtMultibegin.Text & "  " & LbVehicle_machinenoend.Text & "  " & TxtTxtMultiend.Text & _
                "  " & LbLocation.Text & "  " & ComboLocation.Text & "  " & LbVehicle_status.Text & "  " & ComboVehicle_status.Text & "  " & LbStatus.Text & "  " & ComboStatus.Text & " "

                ' Companyname, Companytel and Printname come from values held outside this method
                ' and are set the same way in every branch.
                myRpt("Companyname") = myCompanyName
                myRpt("Companytel") = myCompanyTel
                myRpt("Printname") = myUserName
                ' RegData hands mDataset to the report after the variables are set, so Show or
                ' Design below render with both the rows and the condition text.
                myRpt.RegData(mDataset)
                ' The same mChkprintdata flag that chose the permission check at the start now
                ' chooses between preview and designer.
                If mChkprintdata = "P" Then
                    myRpt.Show()
                Else
                    myRpt.Design()
                End If
            End If

            ' Builds a per-document listing. For each vehicle in the registration range, the
            ' report gets one row per opening or receiving document in the date range, and each
            ' row also carries that vehicle's own columns.
            If RadioButton2.Checked = True Then
                ' This fill is used for its column layout. Every alias copies an existing
                ' Vehiclereg column, so the table gets the vehicle columns plus the document
                ' columns (Docno, Days, Opentype, Amount and the rest). Each alias takes the type
                ' of the column it copies: Days is typed like Vehicle_regdate and Amount like
                ' Vehicle_fueltank. Every value written into these columns below must convert to
                ' those types. The Where on 'Blank' limits this fill to vehicles with that
                ' Vehicle_regno; the report rows are appended to this same table afterwards.
                mySqlStr = " Select Vehiclereg.*,Vehicle_regno As Docno,Vehicle_regdate As Days,Vehicle_regno As Times,Vehicle_regno As Reasoncode,"
                ' Reasondes through Closeacc all copy Vehicle_part, so they share its type. Values
                ' such as Totalall, read from the views below, are converted to that type when
                ' assigned to the row.
                mySqlStr = mySqlStr + " Vehicle_part As Reasondes, Vehicle_part As Opentype, Vehicle_part As Opencode, Vehicle_part As Openname, "
                mySqlStr = mySqlStr + " Vehicle_part As Totalall, Vehicle_part As Refdoc, Vehicle_part As Recvcode, Vehicle_part As Recvname,Vehicle_part As Closeacc,Vehicle_fueltank As Amount, "
                ' Comments, Usercode and Username copy Vehicle_ownername and take its type. The
                ' loop fills them from the document, not from the vehicle's owner.
                mySqlStr = mySqlStr + " Vehicle_ownername As Comments,Vehicle_ownername As Usercode,Vehicle_ownername As Username From Vehiclereg where Vehicle_regno = 'Blank' "
                ' This text has no placeholders, so SetSqlParams is not called; mParams is cleared
                ' just after.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlStr, myConn)
                End Select

                ' mDataset is created fresh here. Its Vehiclereg table becomes the target that the
                ' loop below appends to, and the same DataSet is what RegData later hands to the
                ' report.
                mDataset = New DataSet
                ' Fill builds the table's columns from the query's result set even when no row
                ' matches. That gives NewRow the full column list without any real vehicle rows
                ' being loaded.
                myAdapter.Fill(mDataset, "Vehiclereg")

                mParams.Clear()
                ' In this report the range boxes are compared with Vehicle_regno, not the machine
                ' number. With both boxes empty there is no Where, every vehicle is read, and the
                ' loop below runs two queries per vehicle.
                mySqlStr = " Select * From Vehiclereg  "
                If TxtMultibegin.Text <> "" And TxtTxtMultiend.Text <> "" Then
                    mySqlStr = mySqlStr & " Where Vehicle_regno Between " & SqlParam(mParams, TxtMultibegin.Text) & " And " & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text = "" And TxtTxtMultiend.Text <> "" Then
                    mySqlStr = mySqlStr & " Where Vehicle_regno =" & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text <> "" And TxtTxtMultiend.Text = "" Then
                    mySqlStr = mySqlStr & " Where Vehicle_regno =" & SqlParam(mParams, TxtMultibegin.Text) & " "
                End If
                ' Sorting by Vehicle_regno fixes the order in which the loop visits vehicles, and
                ' so the order in which their document groups appear in the report data.
                mySqlStr = mySqlStr & " Order by Vehicle_regno "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlStr, myConn)
                End Select
                SetSqlParams(myAdapter.SelectCommand, mParams)

                ' The vehicle list goes into its own DataSet, so the loop can walk it by index
                ' while mDataset's table keeps growing.
                mDocumentdataset = New DataSet
                myAdapter.Fill(mDocumentdataset, "Vehiclereg")

                ' For each vehicle, this loop appends its opening documents (View_open) and then
                ' its receiving documents (View_recv) dated between TxtDaybegin and TxtDayend. The
                ' rows end up grouped vehicle by vehicle, with openings before receipts.
                For ia = 0 To mDocumentdataset.Tables("Vehiclereg").Rows.Count - 1
                    ' Cleared before every query so the single registration number is always the
                    ' first value. For SQL Server and MySQL, each query therefore reads
                    ' "Vehicle_regno =@p0".
                    mParams.Clear()
                    ' The dates go into the text through SeekDate, and only the registration
                    ' number is a placeholder. For OleDb, the single "?" therefore lines up with
                    ' the single value.
                    mySqlStr = "Select * From View_open   Where Days Between " & SeekDate(TxtDaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & "  "
                    mySqlStr = mySqlStr & " and Vehicle_regno =" & SqlParam(mParams, mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_regno")) & " "
                    mySqlStr = mySqlStr & " Order by Vehicle_regno "
                    ' myCmd is reused for every query in the loop. SetSqlParams clears its
                    ' parameters before binding the new value.
                    With myCmd
                        ' myCmd is set up from scratch on each pass: type, text and connection are
                        ' reassigned. Nothing of the previous query's text or target remains.
                        .CommandType = CommandType.Text
                        .CommandText = mySqlStr
                        .Connection = myConn
                        SetSqlParams(myCmd, mParams)
                        ' mySqldr, like myCmd, is declared outside this method and is overwritten
                        ' by each query in the loop.
                        mySqldr = .ExecuteReader()
                    End With
                    ' Read returns False once the rows run out, so a vehicle with no opening
                    ' documents in the date range adds nothing here.
                    Do While mySqldr.Read()
                        ' NewRow takes its schema from the layout query above, so every column
                        ' named in this loop must appear in that query's select list.
                        myNewrow = mDataset.Tables("Vehiclereg").NewRow()
                        ' Docno through Reasondes come straight from the View_open row. Reading
                        ' Item by name throws if the view lacks that column, and the Catch then
                        ' shows the error.
                        myNewrow("Docno") = mySqldr.Item("Docno")
                        myNewrow("Days") = mySqldr.Item("Days")
                        myNewrow("Times") = mySqldr.Item("Times")
                        myNewrow("Reasoncode") = mySqldr.Item("Reasoncode")
                        myNewrow("Reasondes") = mySqldr.Item("Reasondes")
                        ' Opentype records where the row came from: "Frm_open" here and "Frm_recv"
                        ' for receipts. The receipt-only fields Refdoc, Recvcode and Recvname are
                        ' blanked on opening rows.
                        myNewrow("Opentype") = "Frm_open"
                        myNewrow("Refdoc") = ""
                        myNewrow("Recvcode") = ""
                        myNewrow("Recvname") = ""
                        ' Opencode, Openname and Totalall are the opening document's own fields,
                        ' read from View_open.
                        myNewrow("Opencode") = mySqldr.Item("Opencode")
                        myNewrow("Openname") = mySqldr.Item("Openname")
                        myNewrow("Totalall") = mySqldr.Item("Totalall")
                        ' Comments, Usercode and Username describe the document record and are
                        ' taken from the view, not from the vehicle.
                        myNewrow("Comments") = mySqldr.Item("Comments")
                        myNewrow("Usercode") = mySqldr.Item("Usercode")
                        myNewrow("Username") = mySqldr.Item("Username")
                        ' The vehicle's own columns are copied from row ia into every document
                        ' row, so each row carries its vehicle's details.
                        myNewrow("Vehicle_regno") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_regno")
                        myNewrow("Vehicle_machineno") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_machineno")
                        myNewrow("Vehicle_code") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_code")
                        myNewrow("Vehicle_part") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_part")
                        myNewrow("Vehicle_brandcode") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_brandcode")
                        myNewrow("Vehicle_brand") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_brand")
                        myNewrow("Vehicle_model") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_model")
                        myNewrow("Vehicle_bookno") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_bookno")
                        myNewrow("Refproduct") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Refproduct")
                        myNewrow("ARCardtype") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("ARCardtype")
                        myNewrow("Vehicle_ownername") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_ownername")
                        myNewrow("Vehicle_ownerreg") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_ownerreg")
                        myNewrow("Vehicle_occupant") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_occupant")
                        myNewrow("Vehicle_occupantreg") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_occupantreg")
                        myNewrow("Locationcode") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Locationcode")
                        myNewrow("Locationdes") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Locationdes")
                        myNewrow("Status") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Status")
                        myNewrow("Vehicle_regis") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_regis")
                        myNewrow("Vehicle_province") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_province")
                        myNewrow("Vehicle_regdate") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_regdate")
                        myNewrow("Vehicle_addr1") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_addr1")
                        myNewrow("Vehicle_addr2") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_addr2")
                        myNewrow("Vehicle_tel") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_tel")
                        myNewrow("Vehicle_status") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_status")
                        myNewrow("Refindoc") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Refindoc")
                        myNewrow("Refoutdoc") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Refoutdoc")
                        myNewrow("Closeacc") = "Frm_recv"
                        myNewrow("Amount") = mySqldr.Item("Amount")
                        ' Rows.Add appends at the end of the table, so the rows keep insertion
                        ' order: vehicle by vehicle, then each view's rows in the order the reader
                        ' returned them.
                        mDataset.Tables("Vehiclereg").Rows.Add(myNewrow)
                    Loop
                    ' The reader must be closed before the next ExecuteReader on the same
                    ' connection, because SQL Server without MARS and MySQL allow only one open
                    ' reader per connection.
                    mySqldr.Close()
                    myCmd.Parameters.Clear()
                    ' Emptied again so the receipt query's registration number is bound as the
                    ' first and only placeholder value.
                    mParams.Clear()
                    ' Same date range and registration number as the opening query, now read from
                    ' View_recv.
                    mySqlStr = "Select * From  View_recv Where Days Between " & SeekDate(TxtDaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & "  "
                    mySqlStr = mySqlStr & " and Vehicle_regno =" & SqlParam(mParams, mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_regno")) & " "
                    mySqlStr = mySqlStr & " Order by Vehicle_regno "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySqlStr
                        .Connection = myConn
                        SetSqlParams(myCmd, mParams)
                        mySqldr = .ExecuteReader()
                    End With
                    ' Receipt rows are added after all of this vehicle's opening rows. That is
                    ' what groups each vehicle's documents as openings first, then receipts.
                    Do While mySqldr.Read()
                        myNewrow = mDataset.Tables("Vehiclereg").NewRow()
                        myNewrow("Docno") = mySqldr.Item("Docno")
                        myNewrow("Days") = mySqldr.Item("Days")
                        myNewrow("Times") = mySqldr.Item("Times")
                        myNewrow("Reasoncode") = mySqldr.Item("Reasoncode")
                        myNewrow("Reasondes") = mySqldr.Item("Reasondes")
                        myNewrow("Opentype") = "Frm_recv"
                        ' The opening-only fields are blanked on receipt rows, mirroring the
                        ' opening loop.
                        myNewrow("Opencode") = ""
                        myNewrow("Openname") = ""
                        ' Refdoc, Recvcode and Recvname are receipt fields, read here from
                        ' View_recv.
                        myNewrow("Refdoc") = mySqldr.Item("Refdoc")
                        myNewrow("Recvcode") = mySqldr.Item("Recvcode")
                        myNewrow("Recvname") = mySqldr.Item("Recvname")
                        myNewrow("Totalall") = mySqldr.Item("Totalall")
                        myNewrow("Comments") = mySqldr.Item("Comments")
                        myNewrow("Usercode") = mySqldr.Item("Usercode")
                        myNewrow("Username") = mySqldr.Item("Username")
                        myNewrow("Vehicle_regno") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_regno")
                        myNewrow("Vehicle_machineno") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_machineno")
                        myNewrow("Vehicle_code") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_code")
                        myNewrow("Vehicle_part") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_part")
                        myNewrow("Vehicle_brandcode") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_brandcode")
                        myNewrow("Vehicle_brand") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_brand")
                        myNewrow("Vehicle_model") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_model")
                        myNewrow("Vehicle_bookno") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_bookno")
                        myNewrow("Refproduct") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Refproduct")
                        myNewrow("ARCardtype") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("ARCardtype")
                        myNewrow("Vehicle_ownername") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_ownername")
                        myNewrow("Vehicle_ownerreg") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_ownerreg")
                        myNewrow("Vehicle_occupant") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_occupant")
                        myNewrow("Vehicle_occupantreg") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_occupantreg")
                        myNewrow("Locationcode") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Locationcode")
                        myNewrow("Locationdes") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Locationdes")
                        myNewrow("Status") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Status")
                        myNewrow("Vehicle_regis") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_regis")
                        myNewrow("Vehicle_province") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_province")
                        myNewrow("Vehicle_regdate") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_regdate")
                        myNewrow("Vehicle_addr1") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_addr1")
                        myNewrow("Vehicle_addr2") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_addr2")
                        myNewrow("Vehicle_tel") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_tel")
                        myNewrow("Vehicle_status") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Vehicle_status")
                        myNewrow("Refindoc") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Refindoc")
                        myNewrow("Refoutdoc") = mDocumentdataset.Tables("Vehiclereg").Rows(ia).Item("Refoutdoc")
                        myNewrow("Closeacc") = "Frm_recv"
                        myNewrow("Amount") = mySqldr.Item("Amount")
                        mDataset.Tables("Vehiclereg").Rows.Add(myNewrow)
                    Loop
                    ' Closing here frees the connection for the next vehicle's opening query.
                    mySqldr.Close()
                    myCmd.Parameters.Clear()

                Next

                ' Counts document rows, not vehicles. A vehicle with no document in the date range
                ' adds nothing, and a range with no documents at all shows the not-found message.
                If mChkprintdata = "P" Then
                    If mDataset.Tables("Vehiclereg").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' The registration-number layout is loaded only after all document rows are
                ' collected and the empty check has passed.
                mFilename = myReportPath & "\Rep_vehicleregbyregno.mrt"
                myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myRpt.Load(mFilename)
                myRpt.Compile()

                ' The condition text shows the date range first, then the two range boxes.
                myRpt("Showcondition") = LbBeginday.Text & "  " & TxtDaybegin.Text & "  " & LbEndday.Text & "  " & TxtDayend.Text & _
                "  " & LbRegno.Text & "  " & TxtMultibegin.Text & "  " & LbVehicle_machinenoend.Text & "  " & TxtTxtMultiend.Text
                myRpt("Companyname") = myCompanyName
                ' Companyaddr is set only for this report. The two address lines are joined with a
                ' single space.
                myRpt("Companyaddr") = myCompanyAddr1 & " " & myCompanyAddr2
                myRpt("Companytel") = myCompanyTel
                myRpt("Printname") = myUserName
                ' The report gets mDataset, which holds the appended document rows and whatever
                ' the layout query returned, not the vehicle list in mDocumentdataset.
                myRpt.RegData(mDataset)

                If mChkprintdata = "P" Then
                    myRpt.Show()
                Else
                    myRpt.Design()
                End If

            End If

            ' Lists vehicles whose Vehicle_expmonth equals the selected month. Only the location
            ' filter is optional here.
            If RadioButton3.Checked = True Then    'รถหมดอายุ
                mParams.Clear()
                ' The month condition has no index-0 check, so this report always filters on a
                ' month. The first two characters of the combo text are the value matched, so
                ' month items must begin with a two-character code. Vehicles with Vehicle_status
                ' '2' are always left out.
                mySqlStr = " Select * From Vehiclereg Where Vehicle_status <> '2' And Vehicle_expmonth = " & SqlParam(mParams, Microsoft.VisualBasic.Mid(ComboVehicle_expmonth.Text, 1, 2)) & " "
                ' The location condition is appended after the month, so for SQL Server the month
                ' is @p0 and the location, when chosen, is @p1.
                If ComboLocation.SelectedIndex <> 0 Then
                    mySqlStr = mySqlStr & " And Locationcode =" & SqlParam(mParams, GetLocationcode()) & " "
                End If
                mySqlStr = mySqlStr & " Order by Vehicle_machineno "

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlStr, myConn)
                End Select
                SetSqlParams(myAdapter.SelectCommand, mParams)
                mDataset = New DataSet
                myAdapter.Fill(mDataset, "Vehiclereg")

                If mChkprintdata = "P" Then
                    If mDataset.Tables("Vehiclereg").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mFilename1 = myReportPath & "\Rep_vehicleregbyexpmonth.mrt"
                myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myRpt.Load(mFilename1)
                myRpt.Compile()
                ' The condition text shows only the month and location combos, the two filters
                ' this query can apply.
                myRpt("Showcondition") = LbExpmount.Text & "  " & ComboVehicle_expmonth.Text & "  " & LbLocation.Text & "  " & ComboLocation.Text
                myRpt("Companyname") = myCompanyName
                myRpt("Companytel") = myCompanyTel
                myRpt("Printname") = myUserName
                myRpt.RegData(mDataset)
                If mChkprintdata = "P" Then
                    myRpt.Show()
                Else
                    myRpt.Design()
                End If
            End If

            ' Same shape as the Vehicle_expmonth report, but it reads Vehicle_insuremonth and uses
            ' its own layout file.
            If RadioButton4.Checked = True Then   'ประกันหมดอายุ
                mParams.Clear()
                ' Uses the same month combo as the expiry report, but matches it against
                ' Vehicle_insuremonth.
                mySqlStr = " Select * From Vehiclereg Where Vehicle_status <> '2' And Vehicle_insuremonth = " & SqlParam(mParams, Microsoft.VisualBasic.Mid(ComboVehicle_expmonth.Text, 1, 2)) & " "
                If ComboLocation.SelectedIndex <> 0 Then
                    mySqlStr = mySqlStr & " And Locationcode =" & SqlParam(mParams, GetLocationcode()) & " "
                End If
                mySqlStr = mySqlStr & " Order by Vehicle_machineno "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlStr, myConn)
                End Select
                SetSqlParams(myAdapter.SelectCommand, mParams)
                mDataset = New DataSet
                myAdapter.Fill(mDataset, "Vehiclereg")

                If mChkprintdata = "P" Then
                    If mDataset.Tables("Vehiclereg").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mFilename2 = myReportPath & "\Rep_vehicleregbyinsureday.mrt"
                myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myRpt.Load(mFilename2)
                myRpt.Compile()
                ' The condition text uses the same labels and combos as the Vehicle_expmonth
                ' report.
                myRpt("Showcondition") = LbExpmount.Text & "  " & ComboVehicle_expmonth.Text & "  " & LbLocation.Text & "  " & ComboLocation.Text
                myRpt("Companyname") = myCompanyName
                myRpt("Companytel") = myCompanyTel
                myRpt("Printname") = myUserName
                myRpt.RegData(mDataset)
                If mChkprintdata = "P" Then
                    myRpt.Show()
                Else
                    myRpt.Design()
                End If
            End If

            ' Lists vehicles whose Dateline falls inside the two date boxes.
            If RadioButton5.Checked = True Then   'ประกาศขาย
                mParams.Clear()
                ' Filters on a date range over Dateline plus the fixed conditions Vehicle_status
                ' <> '2' and Status = 'O'. Only the machine-number range is optional.
                mySqlStr = " Select * From Vehiclereg Where Dateline Between " & SeekDate(TxtDaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & "   "
                ' These fixed conditions are literals in the text and add nothing to mParams, so
                ' they do not shift the placeholder order.
                mySqlStr = mySqlStr & " And Vehicle_status <> '2' And Status = 'O' "
                If TxtMultibegin.Text <> "" And TxtTxtMultiend.Text <> "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno Between " & SqlParam(mParams, TxtMultibegin.Text) & " And " & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text = "" And TxtTxtMultiend.Text <> "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno =" & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text <> "" And TxtTxtMultiend.Text = "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno =" & SqlParam(mParams, TxtMultibegin.Text) & " "
                End If
                ' Results are ordered by machine number, as in every branch except the
                ' registration-number report.
                mySqlStr = mySqlStr & " Order by Vehicle_machineno "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlStr, myConn)
                End Select
                SetSqlParams(myAdapter.SelectCommand, mParams)
                mDataset = New DataSet
                myAdapter.Fill(mDataset, "Vehiclereg")

                If mChkprintdata = "P" Then
                    If mDataset.Tables("Vehiclereg").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mFilename3 = myReportPath & "\Rep_vehicleregbydateline.mrt"
                myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myRpt.Load(mFilename3)
                myRpt.Compile()
                ' The condition text covers the date range and the machine-number range, the
                ' filters this query applies.
                myRpt("Showcondition") = LbBeginday.Text & "  " & TxtDaybegin.Text & "  " & LbEndday.Text & "  " & TxtDayend.Text & _
                                    "  " & LbVehicle_machineno.Text & "  " & TxtMultibegin.Text & "  " & LbVehicle_machinenoend.Text & "  " & TxtTxtMultiend.Text
                myRpt("Companyname") = myCompanyName
                myRpt("Companytel") = myCompanyTel
                myRpt("Printname") = myUserName
                myRpt.RegData(mDataset)
                If mChkprintdata = "P" Then
                    myRpt.Show()
                Else
                    myRpt.Design()
                End If
            End If

            ' Lists vehicles by part. The machine-number range, part, Vehicle_status and Status
            ' filters are all optional and are added in that order.
            If RadioButton6.Checked = True Then
                mParams.Clear()
                mySqlStr = " Select * From Vehiclereg Where Vehicle_machineno <> '' "
                If TxtMultibegin.Text <> "" And TxtTxtMultiend.Text <> "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno Between " & SqlParam(mParams, TxtMultibegin.Text) & " And " & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text = "" And TxtTxtMultiend.Text <> "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno =" & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text <> "" And TxtTxtMultiend.Text = "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno =" & SqlParam(mParams, TxtMultibegin.Text) & " "
                End If
                ' The part combo filters on Vehicle_code, using the value from GetVehicle_part().
                If ComboVehicle_part.SelectedIndex <> 0 Then
                    mySqlStr = mySqlStr & " And Vehicle_code =" & SqlParam(mParams, GetVehicle_part()) & " "
                End If
                If ComboVehicle_status.SelectedIndex <> 0 Then
                    ' As in the other branches, only the first character of the status combo text
                    ' is passed as the value.
                    mySqlStr = mySqlStr & " And Vehicle_status =" & SqlParam(mParams, Microsoft.VisualBasic.Mid(ComboVehicle_status.Text, 1, 1)) & " "
                End If
                If ComboStatus.SelectedIndex <> 0 Then
                    mySqlStr = mySqlStr & " And Status =" & SqlParam(mParams, Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1)) & " "
                End If
                mySqlStr = mySqlStr & " Order by Vehicle_machineno "

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlStr, myConn)
                End Select
                SetSqlParams(myAdapter.SelectCommand, mParams)
                mDataset = New DataSet
                myAdapter.Fill(mDataset, "Vehiclereg")

                If mChkprintdata = "P" Then
                    If mDataset.Tables("Vehiclereg").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                mFilename4 = myReportPath & "\Rep_vehicleregbypart.mrt"
                myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myRpt.Load(mFilename4)
                myRpt.Compile()
                ' The range and part filters go into Showcondition; the two status filters go into
                ' a second variable, Showcondition2.
                myRpt("Showcondition") = LbBeginday.Text & "  " & TxtDaybegin.Text & "  " & LbEndday.Text & "  " & TxtDayend.Text & _
                                    "  " & LbVehicle_machineno.Text & "  " & TxtMultibegin.Text & "  " & LbVehicle_machinenoend.Text & "  " & TxtTxtMultiend.Text & _
                                    "  " & LbVehicle_part.Text & "  " & ComboVehicle_part.Text
                myRpt("Showcondition2") = LbVehicle_status.Text & "  " & ComboVehicle_status.Text & " " & LbStatus.Text & "  " & ComboStatus.Text
                myRpt("Companyname") = myCompanyName
                myRpt("Companytel") = myCompanyTel

                myRpt("Printname") = myUserName
                myRpt.RegData(mDataset)
                If mChkprintdata = "P" Then
                    myRpt.Show()
                Else
                    myRpt.Design()
                End If
            End If

            ' Same filters as the part report, but with a brand filter in place of the part
            ' filter.
            If RadioButton7.Checked = True Then
                mParams.Clear()
                mySqlStr = " Select * From Vehiclereg Where Vehicle_machineno <> '' "
                If TxtMultibegin.Text <> "" And TxtTxtMultiend.Text <> "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno Between " & SqlParam(mParams, TxtMultibegin.Text) & " And " & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text = "" And TxtTxtMultiend.Text <> "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno =" & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text <> "" And TxtTxtMultiend.Text = "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno =" & SqlParam(mParams, TxtMultibegin.Text) & " "
                End If
                If ComboVehicle_brand.SelectedIndex <> 0 Then    'ยี่ห้อรถ
                    ' The value matched against Vehicle_brandcode comes from GetVehicle_brand(),
                    ' not from the combo text.
                    mySqlStr = mySqlStr & " And Vehicle_brandcode =" & SqlParam(mParams, GetVehicle_brand()) & " "
                End If
                If ComboVehicle_status.SelectedIndex <> 0 Then    'เกณฑ์รถ
                    mySqlStr = mySqlStr & " And Vehicle_status =" & SqlParam(mParams, Microsoft.VisualBasic.Mid(ComboVehicle_status.Text, 1, 1)) & " "
                End If
                If ComboStatus.SelectedIndex <> 0 Then     'สถานะภาพ
                    mySqlStr = mySqlStr & " And Status =" & SqlParam(mParams, Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1)) & " "
                End If
                mySqlStr = mySqlStr & " Order by Vehicle_machineno "

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlStr, myConn)
                End Select
                SetSqlParams(myAdapter.SelectCommand, mParams)
                mDataset = New DataSet
                myAdapter.Fill(mDataset, "Vehiclereg")

                If mChkprintdata = "P" Then
                    If mDataset.Tables("Vehiclereg").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mFilename5 = myReportPath & "\Rep_vehicleregbybrand.mrt"
                myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myRpt.Load(mFilename5)
                myRpt.Compile()
                ' Showcondition carries the range and brand filters; Showcondition2 carries the
                ' status filters, as in the part report.
                myRpt("Showcondition") = LbBeginday.Text & "  " & TxtDaybegin.Text & "  " & LbEndday.Text & "  " & TxtDayend.Text & _
                                    "  " & LbVehicle_machineno.Text & "  " & TxtMultibegin.Text & "  " & LbVehicle_machinenoend.Text & "  " & TxtTxtMultiend.Text & _
                                    "  " & LbVehicle_brand.Text & "  " & ComboVehicle_brand.Text
                myRpt("Showcondition2") = LbVehicle_status.Text & "  " & ComboVehicle_status.Text & " " & LbStatus.Text & "  " & ComboStatus.Text
                myRpt("Companyname") = myCompanyName
                myRpt("Companyname") = myCompanyName
                myRpt("Companytel") = myCompanyTel
                myRpt("Printname") = myUserName
                myRpt.RegData(mDataset)
                If mChkprintdata = "P" Then
                    myRpt.Show()
                Else
                    myRpt.Design()
                End If
            End If

            ' Lists vehicles whose Refdays falls in the date range. The time from Refdays to today
            ' is added to each row as years, months and days.
            If RadioButton8.Checked = True Then
                mParams.Clear()
                ' mYear, mMonth and mDays are aliases of Vehicle_regno, added only as columns for
                ' the loop below to fill. They take the type of Vehicle_regno, so the integers
                ' stored there are converted to it.
                mySqlStr = " Select Vehiclereg.*,Vehicle_regno As mYear , Vehicle_regno As mMonth ,Vehicle_regno As mDays From Vehiclereg "
                ' Rows returned here always have a non-null Refdays, since NULL never satisfies
                ' Between. The loop below reads it into a Date without a null check.
                mySqlStr = mySqlStr & "Where Refdays Between " & SeekDate(TxtDaybegin.DateTime) & " And " & SeekDate(TxtDayend.DateTime) & "    "
                ' The machine-number conditions follow the date condition. The dates take no
                ' placeholders, so the begin value is the first parameter.
                If TxtMultibegin.Text <> "" And TxtTxtMultiend.Text <> "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno Between " & SqlParam(mParams, TxtMultibegin.Text) & " And " & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text = "" And TxtTxtMultiend.Text <> "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno =" & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text <> "" And TxtTxtMultiend.Text = "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno =" & SqlParam(mParams, TxtMultibegin.Text) & " "
                End If
                If ComboVehicle_status.SelectedIndex <> 0 Then
                    mySqlStr = mySqlStr & " And Vehicle_status =" & SqlParam(mParams, Microsoft.VisualBasic.Mid(ComboVehicle_status.Text, 1, 1)) & " "
                End If
                If ComboStatus.SelectedIndex <> 0 Then
                    mySqlStr = mySqlStr & " And Status =" & SqlParam(mParams, Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1)) & " "
                End If
                mySqlStr = mySqlStr & " Order by Vehicle_machineno "

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlStr, myConn)
                End Select
                SetSqlParams(myAdapter.SelectCommand, mParams)
                mDataset = New DataSet
                myAdapter.Fill(mDataset, "Vehiclereg")

                If mChkprintdata = "P" Then
                    If mDataset.Tables("Vehiclereg").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                ' These locals exist only for the elapsed-time loop below.
                Dim mDate As Date
                Dim myYear As Integer
                Dim mMonth As Integer
                Dim myDay As Integer
                ' Works out the time from Refdays to today as years, months and days. DateDiff
                ' counts year (month) boundaries crossed, so one is taken back when the anniversary
                ' (monthly date) has not come yet this year (month). Example: Refdays 15 Mar 2020
                ' and today 10 Jan 2026 give 5 years, 9 months and 26 days.
                For ia = 0 To mDataset.Tables("Vehiclereg").Rows.Count - 1
                    ' The Object read from the row is converted to Date by Visual Basic's implicit
                    ' conversion.
                    mDate = mDataset.Tables("Vehiclereg").Rows(ia).Item("Refdays")
                    myYear = 0
                    mMonth = 0
                    myDay = 0
                    ' DateDiff with DateInterval.Year compares only the year parts. For example,
                    ' 31 Dec 2025 to 1 Jan 2026 gives 1, which the next line corrects to 0 because
                    ' 31 Dec 2026 is after 1 Jan 2026.
                    myYear = DateDiff(DateInterval.Year, mDataset.Tables("Vehiclereg").Rows(ia).Item("Refdays"), Date.Now.Date)
                    If mDate.AddYears(myYear) > Date.Now.Date Then myYear = myYear - 1
                    ' Months are counted from the last anniversary, so when Refdays is on or
                    ' before today mMonth lands between 0 and 11 after the next line.
                    mMonth = DateDiff(DateInterval.Month, mDate.AddYears(myYear), Date.Now.Date)
                    ' AddMonths moves to the month's last day when the day does not exist. For
                    ' example, Refdays 31 Jan 2025 and today 28 Feb 2025 give a month count of 1,
                    ' and 28 Feb is not after today, so the result is 1 month and 0 days.
                    If mDate.AddYears(myYear).AddMonths(mMonth) > Date.Now.Date Then mMonth = mMonth - 1
                    ' Days are counted from the last monthly date reached, so they are always less
                    ' than a full month.
                    myDay = DateDiff(DateInterval.Day, mDate.AddYears(myYear).AddMonths(mMonth), Date.Now.Date)
                    ' The results are written back into the alias columns of the same rows, so the
                    ' data RegData receives already holds them.
                    mDataset.Tables("Vehiclereg").Rows(ia).Item("mYear") = myYear
                    mDataset.Tables("Vehiclereg").Rows(ia).Item("mMonth") = mMonth
                    mDataset.Tables("Vehiclereg").Rows(ia).Item("mDays") = myDay
                Next

                mFilename6 = myReportPath & "\Rep_vehicleregbyrefdays.mrt"
                myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myRpt.Load(mFilename6)
                myRpt.Compile()
                ' The condition text lists the date range, the machine-number range and both
                ' status filters.
                myRpt("Showcondition") = LbBeginday.Text & "  " & TxtDaybegin.Text & "  " & LbEndday.Text & "  " & TxtDayend.Text & _
                "  " & LbVehicle_machineno.Text & "  " & TxtMultibegin.Text & "  " & LbVehicle_machinenoend.Text & "  " & TxtTxtMultiend.Text & _
                    "  " & LbVehicle_status.Text & "  " & ComboVehicle_status.Text & " " & LbStatus.Text & "  " & ComboStatus.Text
                myRpt("Companyname") = myCompanyName
                myRpt("Companytel") = myCompanyTel
                myRpt("Printname") = myUserName
                myRpt.RegData(mDataset)
                If mChkprintdata = "P" Then
                    myRpt.Show()
                Else
                    myRpt.Design()
                End If
            End If

            ' Lists vehicles filtered by card type, machine-number range and the two status
            ' combos, each one optional.
            If RadioButton9.Checked = True Then     'ป้ายแดง
                mParams.Clear()
                mySqlStr = " Select * From Vehiclereg Where Vehicle_machineno <> '' "
                If TxtMultibegin.Text <> "" And TxtTxtMultiend.Text <> "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno Between " & SqlParam(mParams, TxtMultibegin.Text) & " And " & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text = "" And TxtTxtMultiend.Text <> "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno =" & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text <> "" And TxtTxtMultiend.Text = "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno =" & SqlParam(mParams, TxtMultibegin.Text) & " "
                End If
                If ComboCardtype.SelectedIndex <> 0 Then
                    ' Only the first character of the card-type combo text is matched against
                    ' ARCardtype.
                    mySqlStr = mySqlStr & " And ARCardtype =" & SqlParam(mParams, Microsoft.VisualBasic.Mid(ComboCardtype.Text, 1, 1)) & " "
                End If
                If ComboVehicle_status.SelectedIndex <> 0 Then
                    mySqlStr = mySqlStr & " And Vehicle_status =" & SqlParam(mParams, Microsoft.VisualBasic.Mid(ComboVehicle_status.Text, 1, 1)) & " "
                End If
                If ComboStatus.SelectedIndex <> 0 Then
                    mySqlStr = mySqlStr & " And Status =" & SqlParam(mParams, Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1)) & " "
                End If
                mySqlStr = mySqlStr & " Order by Vehicle_machineno "

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlStr, myConn)
                End Select
                SetSqlParams(myAdapter.SelectCommand, mParams)
                mDataset = New DataSet
                myAdapter.Fill(mDataset, "Vehiclereg")

                If mChkprintdata = "P" Then
                    If mDataset.Tables("Vehiclereg").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mFilename7 = myReportPath & "\Rep_vehicleregbycardtype.mrt"
                myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myRpt.Load(mFilename7)
                myRpt.Compile()
                ' The condition text includes the card-type label and combo, alongside the range
                ' and status filters.
                myRpt("Showcondition") = LbVehicle_machineno.Text & "  " & TxtMultibegin.Text & "  " & LbVehicle_machinenoend.Text & "  " & TxtTxtMultiend.Text & _
                     "  " & LbCardtype.Text & "  " & ComboCardtype.Text & "  " & LbVehicle_status.Text & "  " & ComboVehicle_status.Text & " " & LbStatus.Text & "  " & ComboStatus.Text
                myRpt("Companyname") = myCompanyName
                myRpt("Companytel") = myCompanyTel
                myRpt("Printname") = myUserName
                myRpt.RegData(mDataset)
                If mChkprintdata = "P" Then
                    myRpt.Show()
                Else
                    myRpt.Design()
                End If
            End If

            ' Lists vehicles by location. The filters and their order match the machine-number
            ' report, but the results go into the location layout.
            If RadioButton10.Checked = True Then    'สถานที่จอด
                mParams.Clear()
                mySqlStr = " Select * From Vehiclereg Where Vehicle_machineno <> '' "
                If TxtMultibegin.Text <> "" And TxtTxtMultiend.Text <> "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno Between " & SqlParam(mParams, TxtMultibegin.Text) & " And " & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text = "" And TxtTxtMultiend.Text <> "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno =" & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text <> "" And TxtTxtMultiend.Text = "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno =" & SqlParam(mParams, TxtMultibegin.Text) & " "
                End If
                If ComboLocation.SelectedIndex <> 0 Then
                    mySqlStr = mySqlStr & " And Locationcode =" & SqlParam(mParams, GetLocationcode()) & " "
                End If
                If ComboVehicle_status.SelectedIndex <> 0 Then
                    mySqlStr = mySqlStr & " And Vehicle_status =" & SqlParam(mParams, Microsoft.VisualBasic.Mid(ComboVehicle_status.Text, 1, 1)) & " "
                End If
                If ComboStatus.SelectedIndex <> 0 Then
                    mySqlStr = mySqlStr & " And Status =" & SqlParam(mParams, Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1)) & " "
                End If
                mySqlStr = mySqlStr & " Order by Vehicle_machineno "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlStr, myConn)
                End Select
                SetSqlParams(myAdapter.SelectCommand, mParams)
                mDataset = New DataSet
                myAdapter.Fill(mDataset, "Vehiclereg")

                If mChkprintdata = "P" Then
                    If mDataset.Tables("Vehiclereg").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                ' In this branch the .mrt path is held in mTitle rather than in a numbered
                ' mFilename variable.
                mTitle = myReportPath & "\Rep_vehicleregbylocationcode.mrt"
                myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myRpt.Load(mTitle)
                myRpt.Compile()
                myRpt("Showcondition") = LbVehicle_machineno.Text & "  " & TxtMultibegin.Text & "  " & LbVehicle_machinenoend.Text & "  " & TxtTxtMultiend.Text & _
                                     "  " & LbLocation.Text & "  " & ComboLocation.Text & "  " & LbVehicle_status.Text & "  " & ComboVehicle_status.Text & "  " & LbStatus.Text & "  " & ComboStatus.Text & " "
                myRpt("Companyname") = myCompanyName
                myRpt("Companytel") = myCompanyTel
                myRpt("Printname") = myUserName
                myRpt.RegData(mDataset)
                If mChkprintdata = "P" Then
                    myRpt.Show()
                Else
                    myRpt.Design()
                End If
            End If

            ' Lists vehicles by registration province, together with the machine-number range and
            ' the two status filters.
            If RadioButton11.Checked = True Then    'จังหวัดทะเบียนรถ
                mParams.Clear()
                mySqlStr = " Select * From Vehiclereg Where Vehicle_machineno <> '' "
                If TxtMultibegin.Text <> "" And TxtTxtMultiend.Text <> "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno Between " & SqlParam(mParams, TxtMultibegin.Text) & " And " & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text = "" And TxtTxtMultiend.Text <> "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno =" & SqlParam(mParams, TxtTxtMultiend.Text) & " "
                ElseIf TxtMultibegin.Text <> "" And TxtTxtMultiend.Text = "" Then
                    mySqlStr = mySqlStr & " And Vehicle_machineno =" & SqlParam(mParams, TxtMultibegin.Text) & " "
                End If
                If ComboVehicle_province.SelectedIndex <> 0 Then
                    ' The province is matched on the full combo text, not on a leading code.
                    mySqlStr = mySqlStr & " And Vehicle_province =" & SqlParam(mParams, ComboVehicle_province.Text) & " "
                End If
                If ComboVehicle_status.SelectedIndex <> 0 Then
                    mySqlStr = mySqlStr & " And Vehicle_status =" & SqlParam(mParams, Microsoft.VisualBasic.Mid(ComboVehicle_status.Text, 1, 1)) & " "
                End If
                If ComboStatus.SelectedIndex <> 0 Then
                    mySqlStr = mySqlStr & " And Status =" & SqlParam(mParams, Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1)) & " "
                End If
                mySqlStr = mySqlStr & " Order by Vehicle_machineno "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlStr, myConn)
                End Select
                SetSqlParams(myAdapter.SelectCommand, mParams)
                mDataset = New DataSet
                myAdapter.Fill(mDataset, "Vehiclereg")

                If mChkprintdata = "P" Then
                    If mDataset.Tables("Vehiclereg").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mFilename8 = myReportPath & "\Rep_vehicleregbyprovince.mrt"
                myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myRpt.Load(mFilename8)
                myRpt.Compile()
                ' The condition text shows the province combo in place of the location combo,
                ' otherwise as in the location report.
                myRpt("Showcondition") = LbVehicle_machineno.Text & "  " & TxtMultibegin.Text & "  " & LbVehicle_machinenoend.Text & "  " & TxtTxtMultiend.Text & _
                                     "  " & LbVehicle_province.Text & "  " & ComboVehicle_province.Text & "  " & LbVehicle_status.Text & "  " & ComboVehicle_status.Text & "  " & LbStatus.Text & "  " & ComboStatus.Text & " "
                myRpt("Companyname") = myCompanyName
                myRpt("Companytel") = myCompanyTel
                myRpt("Printname") = myUserName
                myRpt.RegData(mDataset)
                If mChkprintdata = "P" Then
                    myRpt.Show()
                Else
                    myRpt.Design()
                End If
            End If

        Catch ex As Exception
            ' Any failure while connecting, querying or loading the report ends up here and is
            ' shown to the user; nothing is rethrown.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Finally runs on every path, including the early Exit Sub returns, so the cursor is
            ' always reset and the connection always closed.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Function SqlParam(ByVal mParams As List(Of Object), ByVal mValue As Object) As String
        ' The value is added before the index is computed, so Count - 1 is this value's own
        ' position in the list.
        mParams.Add(mValue)
        ' myDatabasetype is read here, so the placeholder style always matches the provider chosen
        ' for the connection.
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@p" & (mParams.Count - 1).ToString()
    End Function

    Private Sub SetSqlParams(ByVal mCommand As Object, ByVal mParams As List(Of Object))
        Dim ip As Integer
        mCommand.Parameters.Clear()
        ' With an empty list the loop does not run, and the command is left with no parameters.
        For ip = 0 To mParams.Count - 1
            ' AddWithValue infers each parameter's database type from the .NET type of the value,
            ' so text box contents are sent as strings and values read from rows keep their own
            ' types.
            mCommand.Parameters.AddWithValue("@p" & ip.ToString(), mParams(ip))
        Next
    End Sub

End Class
