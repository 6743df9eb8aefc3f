''' <summary>
''' Runs the deposit receipt report screen: the user picks one of four report layouts with radio
''' buttons, sets the date range and filters, then previews or designs a report. Load applies the
''' language file, reads this user's permission row and resets the controls. The search button opens
''' a lookup dialog, and ShowData fills the contract code and holder name from it. PrintData builds
''' a query on View_deposit for the checked layout, fills a DataSet, loads the matching .mrt
''' template and passes in the condition text. The shared myConn, myCmd, mySqldr and myAdapter
''' objects are recreated for the configured database type on each call.
''' </summary>
Public Class Frm_repdeposit
    '*******************************************
    'โปรแกรมรายงานใบรับฝากเงิน สำนักบริหารสินเชื่อ
    'Version 5.5.0.0  
    '*******************************************
    'PG_IC_REPORT
    '*******************************************
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' Holder name from the last contract lookup. It is printed in the contract report's condition
    ''' line, is set by ShowData and is cleared when the contract code changes.
    ''' </summary>
    Dim mDes As String = ""
    '----------------------------
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' These are default message texts. SetLanguage replaces any of them whose key (WAN1, WAN2,
    ''' DUP, NFD, ERR) appears on a MSG line of the language file.
    ''' </summary>
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    '------------------
    Private Sub Frm_repdeposit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' SetLanguage runs before Me.Text is copied, so mFormtext keeps any caption change made
        ' while the language file is applied.
        CreateLanguageFileNoGrid(Me, Me.TabControl)       'สำหรับฟอร์ม Popup ที่ไม่มีรายการ
        SetLanguage()

        mFormtext = Me.Text
        ' The permission check comes before ClearText, so the print and design buttons are already
        ' disabled when the default layout is shown.
        CleckPermission()
        ClearText()

    End Sub

    Private Sub SetLanguage()
        ' Reads Language\<form name>.ns from the startup folder. Each line is comma separated, and
        ' its first field is a tag that picks the helper that applies it.
        Dim mFileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        ' With no language file the designer texts, combo items and default messages stay as they
        ' are.
        If IO.File.Exists(mFileName) = False Then
            '------------if can't find language file------------
        Else
            Using objReader As System.IO.StreamReader = System.IO.File.OpenText(mFileName)
                Dim LineOfText As String
                LineOfText = objReader.ReadLine()
                ' Both combo lists are emptied before any line is read, so their items come only
                ' from the CMB lines. ClearText then sets SelectedIndex 0 on each, which needs at
                ' least one item in both lists.
                Me.ComboStatus.Items.Clear()
                Me.ComboCardtype.Items.Clear()
                Do While LineOfText IsNot Nothing

                    ' A MSG line must carry its message key in the second field, because strSp(1)
                    ' is read for every MSG line.
                    Dim strSp() As String = Split(LineOfText, ",")
                    Dim ChkType As String = Trim(strSp(0))

                    If ChkType = "LAB" Or ChkType = "BTN" Or ChkType = "CHB" Or ChkType = "TOT" Or ChkType = "GRB" Or ChkType = "TAB" Then
                        ShowLangText(Me, Me.TabControl, Me.ToolTip, strSp)
                    End If

                    If ChkType = "RBT" Then
                        ShowLangRadio(Me, Me.TabControl, strSp)
                    End If

                    If ChkType = "CMB" Then
                        ShowLangCombo(Me, Me.TabControl, strSp)
                    End If

                    If ChkType = "FRM" Then
                        ShowLangForm(Me, strSp)
                    End If

                    If ChkType = "TST" Or ChkType = "TSP" Then
                        ShowLangToolStrip(Me, strSp)
                    End If
                    If ChkType = "MSG" Then
                        If strSp(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(strSp(1), strSp)
                        If strSp(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(strSp(1), strSp)
                        If strSp(1) = "DUP" Then mDupMsg = ShowLangMSG(strSp(1), strSp)
                        If strSp(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(strSp(1), strSp)
                        If strSp(1) = "ERR" Then mErrorMsg = ShowLangMSG(strSp(1), strSp)
                    End If
                    LineOfText = objReader.ReadLine()
                    ' VB's Trim turns Nothing into an empty string, so reaching end of file also
                    ' ends the loop. A blank line in the middle stops reading, and later lines are
                    ' ignored.
                    If Trim(LineOfText).Length = 0 Then Exit Do
                Loop
                objReader.Close()
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Escapes a value for use inside a single-quoted SQL literal, and turns Nothing into an empty
    ''' string. For database type 2 (the MySQL connection) backslashes are doubled first, because
    ''' MySQL treats a backslash as an escape. For example, O'B\C becomes O''B\\C there, and O''B\C
    ''' on the other types.
    ''' </summary>
    Private Function SqlValue(ByVal mValue As String) As String
        If mValue Is Nothing Then Return ""
        If myDatabasetype = 2 Then mValue = mValue.Replace("\", "\\")
        Return mValue.Replace("'", "''")
    End Function
    Private Sub CleckPermission()
        ' Types 0, 1 and 2 map to OleDb, SqlClient and MySQL objects. Any other value keeps
        ' whatever connection and command were assigned before.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim SqlStr As String = ""
        Dim mFormName As String = Me.Name
        '-------------------------------------------------------------
        Try
            With myConn
                ' ADO.NET refuses to change the connection string of an open connection, so an
                ' open one is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            SqlStr = "Select * From Permission Where Usercode='" & SqlValue(myUserCode) & "' "
            SqlStr = SqlStr & "And Formname='" & mFormName & "'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. HasRows is true whenever the query returned a
            ' row, and then the three flags are copied from it.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                Me.mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                Me.mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                '----------------------------------------
                If mCanprint = "N" Then Me.ToolStripPrint.Enabled = False
                If mCandesign = "N" Then Me.ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' On any failure the flags keep their "Y" defaults, and the buttons stay enabled.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Enter and Down arrow move focus forward with a simulated Tab, and Up sends Shift+Tab. The
    ''' function keys map to clear (F4), preview (F5), design (F6), close (F9) and caption mode
    ''' (F12).
    ''' </summary>
    Private Sub Frm_repdeposit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' Ctrl+L opens the language editor for this form. The form name is passed through the
            ' shared myFormParameterStrA, and the editor is skipped when myVersion is "SS".
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myfrmlang As New Frm_language
                myfrmlang.Location = New Point(129, 101)
                myfrmlang.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_repdeposit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled, so the focused control does not act on it after
        ' KeyDown has already moved focus.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets the screen to the by-day layout, with both dates set to now. Setting
    ''' RadioButton1.Checked raises no Click event, so this method repeats RadioButton1_Click's
    ''' layout itself.
    ''' </summary>
    Private Sub ClearText()
        Me.TxtCode.Visible = False
        Me.TxtCode.Text = ""
        Me.LbDatebegin.Visible = True
        Me.LbDateend.Visible = True
        Me.LbStatus.Visible = False
        Me.LbContract.Visible = False
        Me.BtnSeek.Visible = False
        Me.Txtdaybegin.Visible = True
        Me.Txtdaybegin.DateTime = System.DateTime.Now
        Me.Txtdayend.Visible = True
        Me.Txtdayend.DateTime = System.DateTime.Now

        Me.RadioButton1.Checked = True
        Me.RadioButton1.Focus()
        Me.TxtCode.Focus()
        Me.ComboStatus.Visible = False
        Me.ComboStatus.SelectedIndex = 0
        Me.LbCardtype.Visible = True
        '---------------
        Me.LbCardtype.Location = New Point(559, 85)
        Me.ComboCardtype.Visible = True
        Me.ComboCardtype.SelectedIndex = 0
        Me.ComboCardtype.Location = New Point(663, 81)
    End Sub

  
    ''' <summary>
    ''' Searching works only in contract mode. Card type index 1 opens the card lookup and reads
    ''' Arcardhead, and index 2 opens the credit lookup and reads Arcredithead. Index 0 (all types)
    ''' does nothing, so a card type must be chosen first.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        If Me.RadioButton2.Checked = True Then

            If Me.ComboCardtype.SelectedIndex = 1 Then
                Dim mfrmseek As New Frm_seekarcard
                With mfrmseek
                    .Location = New Point(129, 101)
                    .ShowDialog(Me)
                    ' ShowData runs after the dialog closes and takes its code from the shared
                    ' myFormParameterStrA. If that value is empty, ShowData returns without
                    ' touching the form.
                    ShowData(myFormParameterStrA, 1)
                End With

            Else
                If Me.ComboCardtype.SelectedIndex = 2 Then
                    Dim mfrmseek As New Frm_seekarcredit
                    With mfrmseek
                        .Location = New Point(129, 101)
                        .ShowDialog(Me)
                        ShowData(myFormParameterStrA, 2)
                    End With

                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Looks up one contract head row and copies its code into TxtCode and the holder's title and
    ''' name into mDes. mType 1 reads Arcardhead and 2 reads Arcredithead. Nothing is queried unless
    ''' RadioButton2 is checked.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String, ByVal mType As Integer)
        '--------------------------------------------
        '--------ค้นหาข้อมูล ใส่ในตาราง--------------
        '--------------------------------------------
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim SelectStr As String = ""
        '--------------------------------------------------------------
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' mDes is cleared before the query, so a code with no match leaves no name from an
            ' earlier lookup.
            Me.mDes = ""
            If Me.RadioButton2.Checked Then
                If mType = 1 Then
                    SelectStr = "Select * From Arcardhead Where Contractno='" & SqlValue(SeekCode) & "'"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SelectStr
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' TxtCode is filled before mDes is set, because TxtCode_TextChanged clears
                        ' mDes. The reverse order would blank the name just found. When no row
                        ' matches, TxtCode keeps its current text.
                        Me.TxtCode.Text = mySqldr.Item("Contractno")
                        ' The name is built as title, space, name. For example, Artitle "A" and
                        ' Arname "B" give "A B". An empty Arname leaves mDes empty even when a
                        ' title exists.
                        If mySqldr.Item("Arname") <> "" Then
                            Me.mDes = mySqldr.Item("Artitle") & " " & mySqldr.Item("Arname")
                        Else
                            Me.mDes = ""
                        End If
                    End If
                    mySqldr.Close()
                ElseIf mType = 2 Then
                    SelectStr = "Select * From Arcredithead Where Contractno='" & SqlValue(SeekCode) & "'"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SelectStr
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Me.TxtCode.Text = mySqldr.Item("Contractno")
                        If mySqldr.Item("Arname") <> "" Then
                            Me.mDes = mySqldr.Item("Artitle") & " " & mySqldr.Item("Arname")
                        Else
                            Me.mDes = ""
                        End If
                    End If
                    mySqldr.Close()

                End If

            End If
            myConn.Close()


        Catch ex As Exception
            ' Every error is reported with the localized error prefix, and the connection is
            ' closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' "P" previews the report, and any other value opens the report designer. Each is refused
    ''' silently when the matching permission flag is "N". Each checked layout runs its own query,
    ''' template and condition line.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If Me.mCanprint = "N" Then Exit Sub
        Else
            If Me.mCandesign = "N" Then Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim DocReport As New Stimulsoft.Report.StiReport
        Dim SelectStr As String = ""
        '------------------------------
        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If Me.RadioButton1.Checked = True Then
                SelectStr = " Select * From View_deposit "
                ' Between includes both ends, so rows on the start day and on the end day are both
                ' reported.
                SelectStr = SelectStr & " Where Days Between" & SeekDate(Me.Txtdaybegin.DateTime)
                SelectStr = SelectStr & " And " & SeekDate(Me.Txtdayend.DateTime) & " "
                ' Card type index 0 means all types. Otherwise only the first character of the
                ' selected text is compared, so an item whose text starts with "X" filters on
                ' Cardtype='X'.
                If Me.ComboCardtype.SelectedIndex <> 0 Then SelectStr &= " And Cardtype='" & Mid(Me.ComboCardtype.Text, 1, 1) & "' "
                SelectStr &= " Order By Days"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(SelectStr, myConn)

                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(SelectStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(SelectStr, myConn)
                End Select

                Dim myDs As New DataSet
                myAdapter.Fill(myDs, "View_deposit")

                ' The empty-result check applies only to preview. The designer still opens with an
                ' empty DataSet, so the template can be edited without data.
                If mChkprintdata = "P" Then
                    If myDs.Tables("View_deposit").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                '----------------------------------------------
                Dim mTypeprint As String = myReportPath & "\Rep_depositbyday.mrt"
                ' Compile runs before the variables are assigned, because Item writes to the
                ' compiled report's variables.
                With DocReport
                    .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.Vb
                    .Load(mTypeprint)
                    .Compile()
                    ' The condition line is built from the on-screen label captions and control
                    ' texts, so it follows whatever language was loaded.
                    .Item("Showcondition") = LbDatebegin.Text & ": " & Txtdaybegin.Text & "  " & LbDateend.Text & ": " & Txtdayend.Text & " " & LbCardtype.Text & ": " & Me.ComboCardtype.Text

                    .Item("Companyname") = myCompanyName
                    .Item("Companytel") = myCompanyTel
                    .Item("Printname") = myUserName
                    .Item("Showtitle") = Me.RadioButton1.Text

                    .RegData(myDs)
                    If mChkprintdata = "P" Then
                        .Show()
                    Else
                        .Design()
                    End If

                End With
            End If

            If Me.RadioButton2.Checked = True Then
                SelectStr = " Select * From View_deposit "
                SelectStr = SelectStr & " Where Days Between" & SeekDate(Me.Txtdaybegin.DateTime)
                SelectStr = SelectStr & " And " & SeekDate(Me.Txtdayend.DateTime) & " "
                If Me.ComboCardtype.SelectedIndex <> 0 Then SelectStr &= " And Cardtype='" & Mid(Me.ComboCardtype.Text, 1, 1) & "' "
                ' A blank contract code adds no contract filter, and then every contract in the
                ' date range is listed.
                If Trim(Me.TxtCode.Text).Length > 0 Then SelectStr = SelectStr & " And Contractno ='" & SqlValue(Me.TxtCode.Text) & "' "
                SelectStr &= " Order By Contractno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(SelectStr, myConn)

                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(SelectStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(SelectStr, myConn)
                End Select

                Dim myDs As New DataSet
                myAdapter.Fill(myDs, "View_deposit")
                If mChkprintdata = "P" Then
                    If myDs.Tables("View_deposit").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                '----------------------------------------------
                Dim mTypeprint As String = myReportPath & "\Rep_depositbycontract.mrt"
                With DocReport
                    .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.Vb
                    .Load(mTypeprint)
                    .Compile()
                    ' mDes is empty when the code was typed by hand, because TextChanged cleared
                    ' it. The line then shows just the code followed by " - ".
                    .Item("Showcondition") = LbDatebegin.Text & ": " & Txtdaybegin.Text & "  " & LbDateend.Text & ": " & Txtdayend.Text & " " & LbContract.Text & ": " & Me.TxtCode.Text & " - " & Me.mDes & " " & LbCardtype.Text & ": " & Me.ComboCardtype.Text
                    .Item("Companyname") = myCompanyName
                    .Item("Companytel") = myCompanyTel
                    .Item("Printname") = myUserName
                    .Item("Showtitle") = Me.RadioButton2.Text
                    .RegData(myDs)
                    If mChkprintdata = "P" Then
                        .Show()
                    Else
                        .Design()
                    End If
                End With

            End If
            If Me.RadioButton3.Checked = True Then
                SelectStr = " Select * From View_deposit "
                SelectStr = SelectStr & " Where Days Between" & SeekDate(Me.Txtdaybegin.DateTime)
                SelectStr = SelectStr & " And " & SeekDate(Me.Txtdayend.DateTime) & " "
                ' The status filter is always applied, using the first character of the status
                ' text. Unlike card type, status has no "all" choice.
                SelectStr = SelectStr & " And Status ='" & Mid(Me.ComboStatus.Text, 1, 1) & "' "
                If Me.ComboCardtype.SelectedIndex <> 0 Then SelectStr &= " And Cardtype='" & Mid(Me.ComboCardtype.Text, 1, 1) & "' "

                SelectStr &= " Order By Days "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(SelectStr, myConn)

                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(SelectStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(SelectStr, myConn)
                End Select

                Dim myDs As New DataSet
                myAdapter.Fill(myDs, "View_deposit")
                If mChkprintdata = "P" Then
                    If myDs.Tables("View_deposit").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                '----------------------------------------------
                Dim mTypeprint As String = myReportPath & "\Rep_depositbystatus.mrt"
                With DocReport
                    .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.Vb
                    .Load(mTypeprint)
                    .Compile()
                    .Item("Showcondition") = LbDatebegin.Text & ": " & Txtdaybegin.Text & "  " & LbDateend.Text & ": " & Txtdayend.Text & " " & LbStatus.Text & ": " & Me.ComboStatus.Text & " " & LbCardtype.Text & ": " & Me.ComboCardtype.Text
                    .Item("Companyname") = myCompanyName
                    .Item("Companytel") = myCompanyTel
                    .Item("Printname") = myUserName
                    .Item("Showtitle") = Me.RadioButton3.Text
                    .RegData(myDs)
                    If mChkprintdata = "P" Then
                        .Show()
                    Else
                        .Design()
                    End If
                End With
            End If
            If Me.RadioButton4.Checked = True Then
                ' The summary layout returns one row per contract, with Deposit, Cutdeposit and
                ' Depositremain summed. For example, two rows of contract K with Deposit 100 and
                ' 50 become one row with Deposits 150. Card type is not filtered here, because
                ' that combo is hidden in this mode.
                SelectStr = " Select Contractno,Artitle,Arname,Sum(Deposit) As Deposits ,Sum(Cutdeposit) As Cutdeposits, "
                SelectStr &= " Sum(Depositremain) As Depositremains From View_deposit "
                SelectStr = SelectStr & " Where Days Between" & SeekDate(Me.Txtdaybegin.DateTime)
                SelectStr = SelectStr & " And " & SeekDate(Me.Txtdayend.DateTime) & " "
                SelectStr = SelectStr & " And Status ='" & Mid(Me.ComboStatus.Text, 1, 1) & "' "
                SelectStr &= " Group By Contractno, Artitle, Arname "
                SelectStr &= " Order By Contractno "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(SelectStr, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(SelectStr, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(SelectStr, myConn)
                End Select
                Dim myDs As New DataSet
                myAdapter.Fill(myDs, "View_deposit")
                If mChkprintdata = "P" Then
                    If myDs.Tables("View_deposit").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                '----------------------------------------------
                Dim mTypeprint As String = myReportPath & "\Rep_depositallbycontract.mrt"
                With DocReport
                    .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.Vb
                    .Load(mTypeprint)
                    .Compile()
                    .Item("Showcondition") = LbDatebegin.Text & ": " & Txtdaybegin.Text & "  " & LbDateend.Text & ": " & Txtdayend.Text & " " & LbStatus.Text & ": " & Me.ComboStatus.Text
                    .Item("Companyname") = myCompanyName
                    .Item("Companytel") = myCompanyTel
                    .Item("Printname") = myUserName
                    .Item("Showtitle") = Me.RadioButton4.Text
                    .RegData(myDs)
                    If mChkprintdata = "P" Then
                        .Show()
                    Else
                        .Design()
                    End If
                End With
            End If

            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Finally also runs on the early Exit Sub paths, so the cursor is always restored and
            ' the connection closed.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Shows the by-day filters: the two dates and the card type on the upper row. The contract
    ''' box, search button and status combo are hidden, and the code is cleared.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Me.LbDatebegin.Visible = True
        Me.LbDateend.Visible = True
        Me.LbContract.Visible = False
        Me.LbStatus.Visible = False
        Me.TxtCode.Text = ""
        Me.TxtCode.Visible = False
        Me.TxtCode.Text = ""
        Me.TxtCode.Visible = False
        Me.BtnSeek.Visible = False
        Me.Txtdaybegin.Visible = True
        Me.Txtdayend.Visible = True
        Me.ComboStatus.Visible = False

        Me.ComboCardtype.Visible = True
        Me.ComboCardtype.SelectedIndex = 0
        Me.ComboCardtype.Location = New Point(663, 81)
        '------------------------
        Me.LbCardtype.Visible = True
        Me.LbCardtype.Location = New Point(559, 85)

    End Sub

    ''' <summary>
    ''' Shows the contract box and search button, and clears any earlier code. The card type moves
    ''' down to y 108/111 to sit below the contract row.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Me.LbStatus.Visible = False
        Me.LbContract.Visible = True
        Me.LbDatebegin.Visible = True
        Me.LbDateend.Visible = True
        Me.LbStatus.Visible = False
        Me.TxtCode.Text = ""
        Me.TxtCode.Visible = True
        Me.BtnSeek.Visible = True
        Me.Txtdaybegin.Visible = True
        Me.Txtdayend.Visible = True
        Me.ComboStatus.Visible = False
        Me.ComboCardtype.Visible = True
        Me.ComboCardtype.SelectedIndex = 0
        Me.ComboCardtype.Location = New Point(663, 108)
        '------------------------
        Me.LbCardtype.Visible = True
        Me.LbCardtype.Location = New Point(559, 111)

    End Sub

    ''' <summary>
    ''' Shows the status combo, reset to its first item, and keeps the card type on the lower row.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Me.LbStatus.Visible = True
        Me.LbContract.Visible = False
        Me.LbDatebegin.Visible = True
        Me.LbDateend.Visible = True
        Me.LbStatus.Visible = True
        Me.TxtCode.Text = ""
        Me.TxtCode.Visible = False
        Me.BtnSeek.Visible = False
        Me.Txtdaybegin.Visible = True
        Me.Txtdayend.Visible = True
        Me.ComboStatus.Visible = True
        Me.ComboStatus.SelectedIndex = 0
        Me.ComboCardtype.Visible = True
        Me.ComboCardtype.SelectedIndex = 0
        Me.ComboCardtype.Location = New Point(663, 108)
        '------------------------
        Me.LbCardtype.Visible = True
        Me.LbCardtype.Location = New Point(559, 111)

    End Sub

    ''' <summary>
    ''' The summary layout hides the card type and resets it to index 0. The status filter alone,
    ''' with the dates, decides the rows.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Me.LbStatus.Visible = True
        Me.LbContract.Visible = False
        Me.LbDatebegin.Visible = True
        Me.LbDateend.Visible = True
        Me.LbStatus.Visible = True
        Me.TxtCode.Text = ""
        Me.TxtCode.Visible = False
        Me.BtnSeek.Visible = False
        Me.Txtdaybegin.Visible = True
        Me.Txtdayend.Visible = True
        Me.ComboStatus.Visible = True
        Me.ComboStatus.SelectedIndex = 0
        Me.ComboCardtype.Visible = False
        Me.ComboCardtype.SelectedIndex = 0
        Me.LbCardtype.Visible = False

    End Sub
    ''' <summary>
    ''' Any edit to the contract code drops the stored holder name, so a name from an earlier lookup
    ''' is never printed beside a different code.
    ''' </summary>
    Private Sub TxtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.TextChanged
        Me.mDes = ""
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
