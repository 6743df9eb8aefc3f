' Runs a service report form that asks for a date range, an optional card type and, depending on
' the chosen report, a service code, a contract number or a status, then fills a DataSet from
' View_service and hands it to a Stimulsoft report for preview or design. On load, the form
' applies language-file captions and messages, then reads the user's Permission row to enable or
' disable printing and designing, and finally resets the inputs. Six radio buttons select the
' report; each click handler shows only the inputs that report uses, and PrintData builds the
' matching query. The lookup buttons open seek dialogs and pass the chosen code back through
' myFormParameterStrA to ShowData, which stores a description in mDes for the report's condition
' line. Every query rebuilds myConn and myCmd for the provider selected by myDatabasetype and
' closes the connection when done.
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports System.Data.SqlClient

Public Class Frm_repservice

    ''' <summary>
    ''' Permission flags default to "Y", so every action stays allowed unless CleckPermission finds
    ''' a Permission row for this user and form that holds "N".
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Holds the form caption as it stood after SetLanguage ran, so it is the translated title
    ''' rather than the designer text.
    ''' </summary>
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' Description of the code last found by ShowData (service description, or title plus name of
    ''' the contract holder); the service-code and contract reports append it to their condition
    ''' line.
    ''' </summary>
    Dim mDes As String = ""

    ''' <summary>
    ''' Default message texts; SetLanguage replaces each one when the language file has a MSG line
    ''' with the key WAN1, WAN2, DUP, NFD or ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    Private Sub Frm_repservice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The language file is created or updated before it is read, and translation runs before
        ' the permission check and the reset.
        Call CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        ' Captured after SetLanguage, so this holds the translated title.
        mFormtext = Me.Text
        Call CleckPermission()
        ' ClearText must run last because it selects index 0 in both combos, and SetLanguage
        ' empties those combos whenever a language file exists.
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the startup folder as comma-separated lines whose
    ''' first field is a tag, and routes each line to the matching helper. It does nothing if the
    ''' file is absent.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mPath As String = Application.StartupPath & "\" & "Language" & "\" & Me.Name & ".ns"

        If System.IO.File.Exists(mPath) = False Then Exit Sub

        Dim objReader As System.IO.StreamReader

        objReader = System.IO.File.OpenText(mPath)
        Dim LineString As String
        Dim ArrayString() As String
        Dim mCmp As String
        Try
            LineString = objReader.ReadLine
            ' Both combos are emptied before any line is read, so whatever items they hold
            ' afterwards depend on what the file's lines and helpers add.
            ComboStatus.Items.Clear()
            ComboCardtype.Items.Clear()
            Do Until LineString Is Nothing
                ' Field 0 is the control-kind tag; for MSG lines, field 1 is the message key and
                ' the whole array goes to ShowLangMSG.
                ArrayString = Split(LineString, ",")
                mCmp = Trim(ArrayString(0))
                If mCmp = "LAB" Or mCmp = "BTN" Or mCmp = "CHB" Or mCmp = "TOT" Or mCmp = "GRB" Or mCmp = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, ArrayString)
                End If
                If mCmp = "RBT" Then Call ShowLangRadio(Me, TabControl, ArrayString)
                If mCmp = "CMB" Then Call ShowLangCombo(Me, TabControl, ArrayString)
                If mCmp = "FRM" Then Call ShowLangForm(Me, ArrayString)
                If mCmp = "TST" Or mCmp = "TSP" Then Call ShowLangToolStrip(Me, ArrayString)
                ' Only these five keys are recognised; any other MSG key is read and ignored.
                If mCmp = "MSG" Then
                    If ArrayString(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(ArrayString(1), ArrayString)
                    If ArrayString(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(ArrayString(1), ArrayString)
                    If ArrayString(1) = "DUP" Then mDupMsg = ShowLangMSG(ArrayString(1), ArrayString)
                    If ArrayString(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(ArrayString(1), ArrayString)
                    If ArrayString(1) = "ERR" Then mErrorMsg = ShowLangMSG(ArrayString(1), ArrayString)
                End If
                LineString = objReader.ReadLine
                ' Reading stops at the first blank line as well as at end of file, because Trim of
                ' Nothing yields an empty string, so lines after a blank line are never applied.
                If Trim(LineString).Length = 0 Then Exit Do
            Loop
            objReader.Close()

        Finally
            ' The reader is disposed even when a helper throws partway through the file.
            If Not objReader Is Nothing Then objReader.Dispose()
        End Try
    End Sub

    Private Function ParamText(ByVal mName As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return mName
    End Function

    ''' <summary>
    ''' Works late-bound on any provider's command object, so the same call serves OleDb, SqlClient
    ''' and MySql commands. Parameters must be added in the order their placeholders appear in the
    ''' SQL, because OleDb binds "?" by position.
    ''' </summary>
    Private Sub AddParam(ByVal mCommand As Object, ByVal mName As String, ByVal mValue As Object)
        Dim mParam As Object = mCommand.CreateParameter()
        mParam.ParameterName = mName
        mParam.Value = mValue
        mCommand.Parameters.Add(mParam)
    End Sub

    ''' <summary>
    ''' Loads the Permission row matching the current user code and this form's name and copies its
    ''' Canopen, Canprint and Candesign values (upper-cased) into the flags. If no row matches, the
    ''' "Y" defaults stand and both toolbar buttons stay enabled.
    ''' </summary>
    Private Sub CleckPermission()
        ' Selects the provider classes by myDatabasetype: 0 for OleDb, 1 for SQL Server, 2 for
        ' MySQL. Any other value leaves the previous objects in place.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mSQL As String = ""
        Dim mCode As String = Me.Name

        Try
            With myConn
                ' The connection is closed before its connection string is set, because the string
                ' cannot be changed on an open connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Parameters from an earlier query are cleared first. Usercode is added before
            ' Formname to match the placeholder order for OleDb.
            myCmd.Parameters.Clear()
            mSQL = "Select * From Permission Where Usercode=" & ParamText("@Usercode") & " "
            Call AddParam(myCmd, "@Usercode", myUserCode)
            mSQL = mSQL & "And Formname=" & ParamText("@Formname")
            Call AddParam(myCmd, "@Formname", mCode)

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is used; HasRows is then checked, so an empty result
            ' leaves the flags untouched.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr("Canopen").ToString.ToUpper
                mCanprint = mySqldr("Canprint").ToString.ToUpper
                mCandesign = mySqldr("Candesign").ToString.ToUpper
                ' Disabling the buttons only covers the toolbar; PrintData checks the same flags
                ' again, so the F5 and F6 keys are also blocked.
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If

                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If

            myConn.Close()

        Catch ex As Exception
            ' On a failed query, the flags keep their "Y" defaults and only the error text is
            ' shown.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Enter and Down move focus forward and Up moves it back by sending Tab or Shift+Tab, so the
    ''' form can be filled from the keyboard.
    ''' </summary>
    Private Sub Frm_repservice_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        ' Function keys mirror the toolbar: F4 clears, F5 previews, F6 opens the designer, F9
        ' closes the form and F12 passes the caption through SwitchMode.
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData("P")
        If e.KeyCode = Keys.F6 Then Call PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        ' Ctrl+L opens the language editor for this form, passing the form name through
        ' myFormParameterStrA. The editor is not offered when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm_language As New Frm_language()
                frm_language.Location = New Point(129, 101)
                frm_language.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swallows the Enter character after KeyDown has turned it into a Tab, so Enter does not also
    ''' reach the focused control.
    ''' </summary>
    Private Sub Frm_repservice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Restores the layout of the by-day report (RadioButton1): only the dates and card type are
    ''' shown, code boxes are emptied and hidden, and both dates are set to the current moment.
    ''' </summary>
    Private Sub ClearText()
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        LbDaybegin.Visible = True
        LbStatus.Visible = False
        LbDayend.Visible = True
        LbTrackcode.Visible = False
        LbContract.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        ' Both ends of the range start at today, so an immediate print covers a single day.
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        BtnSeek2.Visible = False
        TxtCode1.Focus()
        ComboStatus.Visible = False
        ' Setting SelectedIndex to 0 requires each combo to hold at least one item; index 0 of
        ' ComboCardtype is the no-filter choice in PrintData.
        ComboStatus.SelectedIndex = 0
        LbCardtype.Visible = True
        ComboCardtype.Visible = True
        ComboCardtype.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Opens the seek dialog that fits the current report and card type. Card type 1 searches card
    ''' contracts and 2 searches credit contracts; with card type 0, no dialog opens. BtnSeek1 is
    ''' made visible only by RadioButton4__Click.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton4.Checked = True Or RadioButton6.Checked = True Then
            If ComboCardtype.SelectedIndex = 1 Then
                Dim frm_seekarcard As New Frm_seekarcard
                frm_seekarcard.Location = New Point(129, 101)
                frm_seekarcard.ShowDialog(Me)
                ' The dialog is expected to leave the chosen code in myFormParameterStrA; ShowData
                ' ignores an empty value.
                Call ShowData(myFormParameterStrA)
            ElseIf ComboCardtype.SelectedIndex = 2 Then
                Dim frm_seekarcredit As New Frm_seekarcredit
                frm_seekarcredit.Location = New Point(129, 101)
                frm_seekarcredit.ShowDialog(Me)
                Call ShowData(myFormParameterStrA)
            End If
        End If
        If RadioButton5.Checked = True Then
            Dim frm_seekservicecode As New Frm_seekservicecode
            frm_seekservicecode.Location = New Point(129, 101)
            frm_seekservicecode.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Service-code lookup for the by-code report; RadioButton2__Click is the only handler that
    ''' shows BtnSeek2.
    ''' </summary>
    Private Sub BtnSeek2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek2.Click
        If RadioButton2.Checked = True Then
            Dim frm_seekservicecode As New Frm_seekservicecode
            frm_seekservicecode.Location = New Point(129, 101)
            frm_seekservicecode.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Looks up SeekCode in the table matching the selected report, writes the stored code back
    ''' into the code box and sets mDes to its description. When nothing matches, the code box keeps
    ''' its text and mDes stays empty.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        ' An empty code, such as from a cancelled dialog, ends the method before any connection
        ' opens.
        If SeekCode.Length = 0 Then Exit Sub

        ' Creates new connection and command objects of the same provider kinds as in
        ' CleckPermission.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mSQL As String = ""
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Cleared up front so a code that is not found leaves no stale description from an
            ' earlier lookup.
            mDes = ""
            ' By-code report: the result goes into TxtCode2, the box that PrintData reads for this
            ' report.
            If RadioButton2.Checked = True Then
                myCmd.Parameters.Clear()
                mSQL = "Select * From Servicecode Where Servicecode=" & ParamText("@Servicecode")
                Call AddParam(myCmd, "@Servicecode", SeekCode)

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode2.Text = mySqldr("Servicecode")
                    If mySqldr("Servicedes") <> "" Then
                        mDes = mySqldr("Servicedes")
                    Else
                        mDes = ""
                    End If

                End If

                mySqldr.Close()

            End If
            ' Contract reports read from Arcardhead or Arcredithead, depending on the card type.
            ' The same Contractno parameter name is used for both tables.
            If RadioButton4.Checked = True Or RadioButton6.Checked = True Then
                myCmd.Parameters.Clear()
                If ComboCardtype.SelectedIndex = 1 Then
                    mSQL = "Select * From Arcardhead Where Contractno=" & ParamText("@Contractno")
                    Call AddParam(myCmd, "@Contractno", SeekCode)
                ElseIf ComboCardtype.SelectedIndex = 2 Then
                    mSQL = "Select * From Arcredithead Where Contractno=" & ParamText("@Contractno")
                    Call AddParam(myCmd, "@Contractno", SeekCode)
                End If

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr("Contractno")
                    If mySqldr("Arname") <> "" Then
                        ' The description joins title and name with a space, but only when Arname
                        ' is not empty.
                        mDes = mySqldr("Artitle") & " " & mySqldr("Arname")
                    Else
                        mDes = ""
                    End If
                End If

                mySqldr.Close()
            End If
            ' All-services report: the same Servicecode lookup as the by-code report, but the
            ' result lands in TxtCode1.
            If RadioButton5.Checked = True Then
                myCmd.Parameters.Clear()
                mSQL = "Select * From Servicecode Where Servicecode=" & ParamText("@Servicecode")
                Call AddParam(myCmd, "@Servicecode", SeekCode)

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr("Servicecode")
                    If mySqldr("Servicedes") <> "" Then
                        mDes = mySqldr("Servicedes")
                    Else
                        mDes = ""
                    End If
                End If


                mySqldr.Close()
            End If
            ' Each reader is closed inside its own branch, so only the connection remains to close
            ' here.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

    ''' <summary>
    ''' Builds and runs the query for the checked report, then loads the matching .mrt file from
    ''' myReportPath. The report is either previewed ("P") or opened in the designer (any other
    ''' value). Each report gets the same company, printer and title variables plus a condition line
    ''' built from the visible labels and inputs.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' The permission flags are checked again here, so keyboard shortcuts obey the same rule as
        ' the disabled toolbar buttons.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        ' Only the connection is created here; each report block below builds its own data adapter
        ' and command around it.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim mSQL As String = ""
        Dim mRptdesignfile1 As String = ""
        Dim mRptdesignfile2 As String = ""
        Dim mRptdesignfile3 As String = ""
        Dim mRptdesignfile4 As String = ""
        Dim mRptdesignfile5 As String = ""
        Dim mRptdesignfile6 As String = ""
        Dim Rpt As New Stimulsoft.Report.StiReport
        Dim myDataset As DataSet


        Try
            ' The wait cursor is reset in Finally, which also runs on the early Exit Sub paths
            ' below.
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' By-day report: every View_service row in the date range, optionally filtered by card
            ' type, ordered by Days.
            If RadioButton1.Checked = True Then
                mSQL = "Select * From View_service "
                ' The range is inclusive at both ends (SQL BETWEEN), and SeekDate supplies each
                ' date literal in the form the query text expects.
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ' Index 0 means all card types. Otherwise the first character of the combo text is
                ' the code; for example, an item whose text begins with "C" adds Cardtype='C'.
                If ComboCardtype.SelectedIndex <> 0 Then mSQL = mSQL & " And Cardtype='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                mSQL = mSQL & " Order By Days"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                myDataset = New DataSet
                myAdapter.Fill(myDataset, "View_service")

                ' An empty result stops only a preview. Design mode continues with the empty
                ' DataSet so the layout can still be edited.
                If mChkprintdata = "P" Then
                    If myDataset.Tables("View_service").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mRptdesignfile1 = myReportPath & "\Rep_servicebyday.mrt"


                ' Report variables are assigned after Compile, so the values go to the compiled
                ' report that Show or Design then uses.
                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(mRptdesignfile1)
                Rpt.Compile()

                ' The condition line repeats the on-screen labels and values, so it follows the
                ' active language.
                Rpt.Item("Showcondition") = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & Txtdayend.Text & " " & LbCardtype.Text & ": " & ComboCardtype.Text

                Rpt.Item("Companyname") = myCompanyName
                Rpt.Item("Companytel") = myCompanyTel
                Rpt.Item("Printname") = myUserName
                Rpt.Item("Showtitle") = RadioButton1.Text
                ' The DataSet is registered with its single table named View_service, the name the
                ' report's data source must match.
                Rpt.RegData(myDataset)

                ' "P" previews the filled report; any other mode opens the designer on the same
                ' data.
                If mChkprintdata = "P" Then
                    Rpt.Show()
                Else
                    Rpt.Design()
                End If

            End If
            ' By-code report: the same range and card-type filters plus one service code taken
            ' from TxtCode2.
            If RadioButton2.Checked = True Then
                mSQL = "Select * From View_service "
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                If ComboCardtype.SelectedIndex <> 0 Then mSQL = mSQL & " And Cardtype='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                ' The service code is the only bound parameter, so its placeholder order cannot
                ' clash with the other filters, which are inlined as text.
                mSQL = mSQL & " And Servicecode =" & ParamText("@Servicecode") & " "
                mSQL = mSQL & " Order By Days"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQL, myConn)
                End Select
                ' The parameter is added once the provider-specific SelectCommand exists, because
                ' AddParam needs that command object.
                Call AddParam(myAdapter.SelectCommand, "@Servicecode", TxtCode2.Text)
                myDataset = New DataSet
                myAdapter.Fill(myDataset, "View_service")

                If mChkprintdata = "P" Then
                    If myDataset.Tables("View_service").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mRptdesignfile2 = myReportPath & "\Rep_servicebycode.mrt"

                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(mRptdesignfile2)
                Rpt.Compile()
                ' mDes comes from the last ShowData lookup, so a code typed by hand without a
                ' lookup shows whatever description was stored earlier, or none.
                Rpt.Item("Showcondition") = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & Txtdayend.Text & " " & LbCardtype.Text & ": " & ComboCardtype.Text & " " & LbTrackcode.Text & ": " & TxtCode2.Text & " - " & mDes
                Rpt.Item("Companyname") = myCompanyName
                Rpt.Item("Companytel") = myCompanyTel
                Rpt.Item("Printname") = myUserName
                Rpt.Item("Showtitle") = RadioButton2.Text
                Rpt.RegData(myDataset)
                If mChkprintdata = "P" Then
                    Rpt.Show()
                Else
                    Rpt.Design()
                End If

            End If
            ' By-status report: range and card-type filters plus a status filter that is always
            ' applied, using the first character of ComboStatus.
            If RadioButton3.Checked = True Then
                mSQL = "Select * From View_service "
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                If ComboCardtype.SelectedIndex <> 0 Then mSQL = mSQL & " And Cardtype='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                ' Unlike card type, status has no all-statuses choice; index 0 also filters, by
                ' its own first character.
                mSQL = mSQL & " And Status ='" & Mid(ComboStatus.Text, 1, 1) & "' "
                mSQL = mSQL & " Order By Days "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                myDataset = New DataSet
                myAdapter.Fill(myDataset, "View_service")

                If mChkprintdata = "P" Then
                    If myDataset.Tables("View_service").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mRptdesignfile3 = myReportPath & "\Rep_servicebystatus.mrt"

                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(mRptdesignfile3)
                Rpt.Compile()
                Rpt.Item("Showcondition") = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & Txtdayend.Text & " " & LbCardtype.Text & ": " & ComboCardtype.Text & " " & LbStatus.Text & ": " & ComboStatus.Text
                Rpt.Item("Companyname") = myCompanyName
                Rpt.Item("Companytel") = myCompanyTel
                Rpt.Item("Printname") = myUserName
                Rpt.Item("Showtitle") = RadioButton3.Text
                Rpt.RegData(myDataset)
                If mChkprintdata = "P" Then
                    Rpt.Show()
                Else
                    Rpt.Design()
                End If

            End If
            ' By-contract report: range, card type and status filters, plus an optional contract
            ' number, ordered by contract.
            If RadioButton4.Checked = True Then
                mSQL = "Select * From View_service "
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                If ComboCardtype.SelectedIndex <> 0 Then mSQL = mSQL & " And Cardtype='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                ' The contract filter is added only when TxtCode1 holds non-blank text, so a blank
                ' box reports all contracts.
                If Trim(TxtCode1.Text).Length > 0 Then mSQL = mSQL & " And Contractno =" & ParamText("@Contractno") & " "
                mSQL = mSQL & " And Status ='" & Mid(ComboStatus.Text, 1, 1) & "' "
                mSQL = mSQL & " Order By Contractno "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQL, myConn)
                End Select
                ' The parameter is added under the same test as its placeholder, so the SQL and
                ' the parameter list stay matched.
                If Trim(TxtCode1.Text).Length > 0 Then Call AddParam(myAdapter.SelectCommand, "@Contractno", TxtCode1.Text)

                myDataset = New DataSet
                myAdapter.Fill(myDataset, "View_service")

                If mChkprintdata = "P" Then
                    If myDataset.Tables("View_service").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mRptdesignfile4 = myReportPath & "\Rep_servicebycontract.mrt"

                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(mRptdesignfile4)
                Rpt.Compile()
                Rpt.Item("Showcondition") = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & Txtdayend.Text & " " & LbContract.Text & ": " & TxtCode1.Text & " - " & mDes & "  " & LbCardtype.Text & ": " & ComboCardtype.Text & " " & LbStatus.Text & ": " & ComboStatus.Text
                Rpt.Item("Companyname") = myCompanyName
                Rpt.Item("Companytel") = myCompanyTel
                Rpt.Item("Printname") = myUserName
                Rpt.Item("Showtitle") = RadioButton4.Text
                Rpt.RegData(myDataset)
                If mChkprintdata = "P" Then
                    Rpt.Show()
                Else
                    Rpt.Design()
                End If
            End If
            ' All-services summary: one row per service code and description, with Total summed as
            ' Totals over the filtered range.
            If RadioButton5.Checked = True Then

                ' Every non-aggregated column is also listed in Group By, so each selected column
                ' is grouped or summed.
                mSQL = "Select Servicecode,Servicedes,Sum(Total) As Totals From View_service "
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                If ComboCardtype.SelectedIndex <> 0 Then mSQL = mSQL & " And Cardtype='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                mSQL = mSQL & " And Status ='" & Mid(ComboStatus.Text, 1, 1) & "' "
                mSQL = mSQL & " Group By Servicecode,Servicedes "
                mSQL = mSQL & " Order By Servicecode "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                myDataset = New DataSet
                myAdapter.Fill(myDataset, "View_service")

                If mChkprintdata = "P" Then
                    If myDataset.Tables("View_service").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mRptdesignfile5 = myReportPath & "\Rep_serviceallbycode.mrt"

                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(mRptdesignfile5)
                Rpt.Compile()
                Rpt.Item("Showcondition") = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & Txtdayend.Text & " " & LbCardtype.Text & ": " & ComboCardtype.Text & " " & LbStatus.Text & ": " & ComboStatus.Text
                Rpt.Item("Companyname") = myCompanyName
                Rpt.Item("Companytel") = myCompanyTel
                Rpt.Item("Printname") = myUserName
                Rpt.Item("Showtitle") = RadioButton5.Text
                Rpt.RegData(myDataset)
                If mChkprintdata = "P" Then
                    Rpt.Show()
                Else
                    Rpt.Design()
                End If

            End If
            ' All-contracts summary: one row per contract number, title and name, with Total
            ' summed as Totals; filters match the status report.
            If RadioButton6.Checked = True Then
                mSQL = "Select Contractno,Artitle,Arname,Sum(Total) As Totals  From View_service "
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                If ComboCardtype.SelectedIndex <> 0 Then mSQL = mSQL & " And Cardtype='" & Mid(ComboCardtype.Text, 1, 1) & "' "
                mSQL = mSQL & " And Status ='" & Mid(ComboStatus.Text, 1, 1) & "' "
                mSQL = mSQL & " Group By Contractno,Artitle,Arname "
                mSQL = mSQL & " Order By Contractno "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSQL, myConn)
                End Select

                myDataset = New DataSet
                myAdapter.Fill(myDataset, "View_service")

                If mChkprintdata = "P" Then
                    If myDataset.Tables("View_service").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                mRptdesignfile6 = myReportPath & "\Rep_serviceallbycontract.mrt"

                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(mRptdesignfile6)
                Rpt.Compile()
                Rpt.Item("Showcondition") = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & Txtdayend.Text & " " & LbCardtype.Text & ": " & ComboCardtype.Text & " " & LbStatus.Text & ": " & ComboStatus.Text
                Rpt.Item("Companyname") = myCompanyName
                Rpt.Item("Companytel") = myCompanyTel
                Rpt.Item("Printname") = myUserName
                Rpt.Item("Showtitle") = RadioButton6.Text
                Rpt.RegData(myDataset)
                If mChkprintdata = "P" Then
                    Rpt.Show()
                Else
                    Rpt.Design()
                End If

            End If
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' By-day layout: only the date range and card type are shown, and both code boxes are emptied
    ''' so no code filter carries over.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LbDaybegin.Visible = True
        LbDayend.Visible = True
        LbStatus.Visible = False
        LbTrackcode.Visible = False
        LbContract.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboStatus.Visible = False
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        BtnSeek2.Visible = False
        ComboCardtype.Visible = True
    End Sub

    ''' <summary>
    ''' By-code layout: adds the service-code box, its seek button and label, while the contract box
    ''' is emptied and hidden.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LbStatus.Visible = False
        LbDaybegin.Visible = True
        LbDayend.Visible = True
        LbTrackcode.Visible = True
        LbContract.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboStatus.Visible = False
        TxtCode2.Visible = True
        TxtCode2.Text = ""
        BtnSeek2.Visible = True
        ComboCardtype.Visible = True
    End Sub

    ''' <summary>
    ''' By-status layout: shows the status combo and its label, with both code boxes emptied and
    ''' hidden.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LbTrackcode.Visible = False
        LbStatus.Visible = True
        LbDaybegin.Visible = True
        LbDayend.Visible = True
        LbContract.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboStatus.Visible = True
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        BtnSeek2.Visible = False
        ComboCardtype.Visible = True
    End Sub

    ''' <summary>
    ''' By-contract layout: shows the contract box, its seek button and label, and the status combo;
    ''' the service-code box is emptied and hidden.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LbTrackcode.Visible = False
        LbStatus.Visible = True
        LbDaybegin.Visible = True
        LbDayend.Visible = True
        LbContract.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboStatus.Visible = True
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        BtnSeek2.Visible = False
        ComboCardtype.Visible = True
    End Sub

    ''' <summary>
    ''' All-services layout: the same visible inputs as the by-status report; any code selection is
    ''' cleared.
    ''' </summary>
    Private Sub RadioButton5__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LbTrackcode.Visible = False
        LbStatus.Visible = True
        LbContract.Visible = False
        LbDaybegin.Visible = True
        LbDayend.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboStatus.Visible = True
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        BtnSeek2.Visible = False
        ComboCardtype.Visible = True
    End Sub

    ''' <summary>
    ''' All-contracts layout: the status combo is shown and both code boxes are cleared, because
    ''' this summary filters by no single contract.
    ''' </summary>
    Private Sub RadioButton6__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        LbStatus.Visible = True
        LbDaybegin.Visible = True
        LbDayend.Visible = True
        LbTrackcode.Visible = False
        LbContract.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboStatus.Visible = True
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        BtnSeek2.Visible = False
        ComboCardtype.Visible = True
    End Sub

    ''' <summary>
    ''' Same action as the F9 key.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
