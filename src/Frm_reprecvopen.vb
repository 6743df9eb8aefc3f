' Builds and shows, or opens for design, Stimulsoft reports over the View_recv and View_open
' views, filtered by a date range and, for some options, by a code range or a closed-account flag.
' On load, the form loads per-form language text, then reads this user's permission row into the
' mCanopen, mCanprint and mCandesign flags. PrintData checks those flags before doing anything
' else. Each checked RadioButton runs its own block, which builds the SQL, fills a DataSet, loads
' and compiles a template, sets report variables and calls Show or Design. The RadioButton click
' handlers show and hide the matching filter controls, and the two seek buttons fill the code
' boxes from lookup dialogs through myFormParameterStrA.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Public Class Frm_reprecvopen
    ''' <summary>
    ''' Permission flags start as "Y", so every action stays allowed unless CleckPermission finds a
    ''' Permission row. That method stores the column values upper-cased, and PrintData and the
    ''' toolbar react only to the value "N".
    ''' </summary>
    Dim mCanopen As String = "Y"            'ตัวแปรกำหนดสิทธิ์การบันทึก  Nอ่านได้อย่างเดียว  Yแก้ไขและอ่านได้
    Dim mCanprint As String = "Y"           'ตัวแปรกำหนดสิทธิ์การพิมพ์   Nอ่านได้อย่างเดียว  Yแก้ไขและอ่านได้
    Dim mCandesign As String = "Y"          'ตัวแปรกำหนดสิทธิ์การออกแบบ  Nอ่านได้อย่างเดียว  Yแก้ไขและอ่านได้
    ''' <summary>
    ''' Set in Load after SetLanguage has run, so it holds the form title in the loaded language
    ''' rather than the designer text.
    ''' </summary>
    Dim mFormtext As String = ""       'ตัวแปรเก็บชื่อฟอร์ม
    Dim mDes As String            'ตัวแปรเก็บคำอธิบายรายการ
    Dim mDateQuan As Integer            'ตัวแปรเก็บจำนวนวัน
    Dim i As Integer              'ตัวแปรใช้ทำ Loop
    Dim mFinetype As String            'ตัวแปรเก็บข้อความรายงาน
    ''' <summary>
    ''' These built-in message texts are the defaults. SetLanguage replaces them when the language
    ''' file has MSG lines tagged ERR, WAN or NFD. The error text is used as a prefix, and the
    ''' exception message is appended after it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"

    ''' <summary>
    ''' The order of calls matters. Controls get their language text first, so any permission error
    ''' is shown with the translated mErrorMsg. ClearText runs last, so the form always opens on
    ''' option 1 with both dates set to now.
    ''' </summary>
    Private Sub Frm_reprecvopen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()                                        'เรียกฟังก์ชั่นแปลภาษา
        mFormtext = Me.Text
        CleckPermission()                                   'เรียกรายการสิทธิ์
        ClearText()                                         'เรียกเคลียร์ค่าใน form
    End Sub

    ''' <summary>
    ''' Reads StartupPath\Language\&lt;form name&gt;.ns one comma-separated line at a time. The
    ''' first field is a tag that picks which helper applies the rest of the line. If the file does
    ''' not exist, the form keeps its designer texts and built-in messages.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mFileName As String = System.Windows.Forms.Application.StartupPath & "\Language\" & Me.Name & ".ns"   'ที่อยู่และชื่อแฟ้มข้อมูล
        Dim aryTxt() As String
        Dim objReader As StreamReader
        Dim strLine As String
        Dim mTable As String
        If System.IO.File.Exists(mFileName) = False Then
            Exit Sub
        Else
            objReader = System.IO.File.OpenText(mFileName)
            Try
                strLine = objReader.ReadLine()
                Do Until strLine Is Nothing
                    ' Split on "," with no quoting, so a translated text cannot contain a comma
                    ' without shifting the later fields. aryTxt(0) is the tag and aryTxt(1) is the
                    ' sub-tag that MSG lines use.
                    aryTxt = Split(strLine, ",")
                    mTable = Trim(aryTxt(0))
                    ' Control-text tags share one helper, which also receives the ToolTip so that
                    ' TOT lines can set tooltip text. A tag that matches none of the Ifs is
                    ' skipped silently.
                    If mTable = "LAB" Or mTable = "BTN" Or mTable = "CHB" Or mTable = "TOT" Or mTable = "GRB" Or mTable = "TAB" Then
                        ShowLangText(Me, TabControl, ToolTip, aryTxt)        'แสดงภาษาใน Control ต่างๆ
                    End If
                    If mTable = "RBT" Then
                        ShowLangRadio(Me, TabControl, aryTxt)           'แสดงภาษาใน RadioButton
                    End If
                    If mTable = "CMB" Then
                        ShowLangCombo(Me, TabControl, aryTxt)           'แสดงภาษาใน Combobox
                    End If
                    If mTable = "FRM" Then
                        ShowLangForm(Me, aryTxt)            'แสดงภาษาใน Form
                    End If
                    If mTable = "TST" Or mTable = "TSP" Then
                        ShowLangToolStrip(Me, aryTxt)       'แสดงภาษาใน ToolStrip
                    End If
                    ' For an MSG line, the second field decides which message field is
                    ' overwritten. For example, "MSG,NFD,..." replaces mNotFoundMsg. Other
                    ' sub-tags are ignored.
                    If mTable = "MSG" Then
                        If aryTxt(1) = "WAN" Then
                            mWarningMsg = ShowLangMSG((aryTxt(1)), aryTxt)          'ภาษาใน MessageBox
                        End If
                        If aryTxt(1) = "NFD" Then
                            mNotFoundMsg = ShowLangMSG((aryTxt(1)), aryTxt)
                        End If
                        If aryTxt(1) = "ERR" Then
                            mErrorMsg = ShowLangMSG((aryTxt(1)), aryTxt)
                        End If
                    End If
                    strLine = objReader.ReadLine()
                    ' Reading stops at the first blank (or whitespace-only) line, so any lines
                    ' after a blank line are never applied.
                    If Trim(strLine).Length = 0 Then
                        Exit Do
                    End If
                Loop
                objReader.Close()
            Finally
                If Not (objReader Is Nothing) Then
                    objReader.Dispose()
                End If

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Looks up the Permission row for the current user and this form's Name, then copies the three
    ''' flags and disables toolbar items for denied actions. The shared myConn and myCmd are
    ''' replaced with new objects of the provider type that myDatabasetype selects: 0 for OleDb, 1
    ''' for SQL Server, 2 for MySQL.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand()
        End Select
        Dim mSql As String = ""
        Dim mFormname As String = Me.Name
        Try
            ' The check only matters if the connection object could already be open. The object
            ' was just created above, so this guards the case where no Case matched and the
            ' previous shared connection is still in place.
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()
            ' The user code is bound as a parameter through ParamName and AddParam, so the
            ' placeholder text matches the provider: "?" for OleDb and "@Usercode" for the others.
            mSql = "Select * From Permission Where Usercode=" & ParamName("Usercode") & " "
            mSql = mSql & "And Formname='" & mFormname & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                AddParam(myCmd, "Usercode", myUserCode)
                mySqldr = .ExecuteReader
            End With
            ' Read is called before HasRows is checked. With no matching row, Read simply returns
            ' False, and HasRows is False, so the "Y" defaults stay as they are.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' ToString then ToUpper means a stored "n" also denies the action. A DBNull column
                ' becomes an empty string, which counts as allowed.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Disabling the toolbar items only blocks mouse clicks. F5 and F6 reach PrintData
                ' directly, so PrintData checks the same flags again.
                If mCanprint = "N" Then
                    Me.ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    Me.ToolStripDesign.Enabled = False
                End If
                If mCanopen = "N" Then                               'ถ้าไม่มีสิทธิ์อ่านไฟล์
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch err As Exception
            ' Any failure opening the connection or reading the row is reported with the localized
            ' error prefix. The flags then keep whatever values they held, which after Load are
            ' the "Y" defaults.
            MessageBox.Show(mErrorMsg & err.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Function ParamName(ByVal mName As String) As String
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@" & mName
    End Function

    ''' <summary>
    ''' Adds a string-valued parameter to a command passed as Object, casting it to the provider
    ''' type chosen by myDatabasetype. SqlClient and MySQL get an "@" prefix so the name matches
    ''' ParamName. A type other than 0, 1 or 2 adds nothing.
    ''' </summary>
    Private Sub AddParam(ByVal mCmd As Object, ByVal mName As String, ByVal mValue As String)
        Select Case myDatabasetype
            Case 0
                ' OleDb binds parameters by position, not by name, so the bare name here only
                ' labels the parameter.
                CType(mCmd, OleDbCommand).Parameters.AddWithValue(mName, mValue)
            Case 1
                CType(mCmd, SqlCommand).Parameters.AddWithValue("@" & mName, mValue)
            Case 2
                CType(mCmd, MySqlCommand).Parameters.AddWithValue("@" & mName, mValue)
        End Select
    End Sub

    ''' <summary>
    ''' Adds Code1 and then Code2, each only when its text box is non-empty. This mirrors the filter
    ''' cases in PrintData: a Between uses both in that order, and an equality uses the one that is
    ''' filled. So the placeholder count and order always match, including for positional OleDb
    ''' parameters.
    ''' </summary>
    Private Sub AddCodeParams(ByVal mCmd As Object)
        If TxtCode1.Text <> "" Then
            AddParam(mCmd, "Code1", TxtCode1.Text)
        End If
        If TxtCode2.Text <> "" Then
            AddParam(mCmd, "Code2", TxtCode2.Text)
        End If
    End Sub

    ''' <summary>
    ''' Form-level keyboard shortcuts. Enter and Down move focus forward, Up moves it back, F4
    ''' clears the filters, F5 shows the report, F6 opens the designer, F9 closes the form, F12
    ''' switches the title through SwitchMode, and Ctrl+L opens the translation editor.
    ''' </summary>
    Private Sub Frm_reprecvopen_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            SendKeys.SendWait("{Tab}")                  'กดปุ่ม Enter ให้ทำงานเหมือนปุ่ม Tab
        ElseIf (e.KeyCode = Keys.Down) Then
            SendKeys.SendWait("{Tab}")                  'กดปุ่ม ลูกศรลง ให้ทำงานเหมือนปุ่ม Tab
        ElseIf (e.KeyCode = Keys.Up) Then
            ' In SendKeys syntax, "+" means Shift, so this moves focus to the previous control.
            SendKeys.SendWait("+{Tab}")
        Else
            If (e.KeyCode = Keys.F4) Then      'ใส่ค่า F4 = Clear
                ClearText()
            End If
            If (e.KeyCode = Keys.F5) Then      'ใส่ค่า F5 = ShowReport
                PrintData("P")
            End If
            If (e.KeyCode = Keys.F6) Then      'ใส่ค่า F6 = Design
                PrintData("D")
            End If
            If (e.KeyCode = Keys.F9) Then      'ใส่ค่า F9 = Exit
                Me.Close()
            End If
            If (e.KeyCode = Keys.F12) Then      'ใส่ค่า F12 = Convert Language
                Me.Text = SwitchMode(Me.Text)
            End If
            ' In VB "=" binds tighter than "And", so this reads as Control held And (KeyCode = L).
            ' The form name is passed to Frm_language through the shared myFormParameterStrA.
            If (e.Control And e.KeyCode = Keys.L) Then      '=== แปลภาษา ===
                ' When myVersion is "SS", the handler returns before setting myFormParameterStrA
                ' or opening the language dialog.
                If myVersion = "SS" Then Exit Sub   ' ถ้าเป็น version S ให้ออกจากการทำงาน
                myFormParameterStrA = Me.Name
                Dim frm As Frm_language
                frm = New Frm_language
                frm.Location = New System.Drawing.Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_reprecvopen_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled at form level, because KeyDown has already turned
        ' Enter into a Tab move.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(sender As Object, e As EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets the form to the state of option 1. The date pickers are shown and set to now, the
    ''' code boxes and seek buttons are hidden and emptied, the closed-account box is hidden, and
    ''' focus goes to RadioButton1.
    ''' </summary>
    Private Sub ClearText()
        LbBeginday.Visible = True
        LbEndday.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ' Both dates take the current date and time, so the default range starts and ends on
        ' today.
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.DateTime = Date.Now
        TxtCode1.Visible = False
        LbCode1.Visible = False
        TxtCode2.Visible = False
        LbCode2.Visible = False
        TxtCode1.Text = ""
        TxtCode2.Text = ""
        ChkClose.Visible = False
        BtnSeek.Visible = False
        BtnSeek2.Visible = False
        ' Setting Checked from code does not raise the Click event, which is why this method sets
        ' the control visibility itself.
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

    Private Sub ToolStripExit_Click(sender As Object, e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(sender As Object, e As EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(sender As Object, e As EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' Runs the report for the checked option. "P" previews it with Show, and any other value opens
    ''' the Stimulsoft designer. The query, the DataSet table name, the .mrt template under
    ''' myReportPath and the ShowCondition text all depend on which RadioButton is checked.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim mReportFile As String
        Dim ds As DataSet
        Dim dt As DataTable
        Dim sqldr As SqlDataReader
        Dim mySQLDr As MySqlDataReader
        Dim olddr As OleDbDataReader
        ' The permission gate comes first, so a denied preview or design returns silently without
        ' opening a connection or showing a message.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then                 'ถ้าไม่มีสิทธิ์พิมพ์
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then                 'ถ้าไม่มีสิทธิ์ดีไซน์รายงาน
                Exit Sub
            End If
        End If
        ' Fresh provider objects are created on each call and stored in the shared myConn and
        ' myCmd. The adapters built below also go into the shared myAdapter.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection()
                myCmd = New OleDbCommand()
            Case 1
                myConn = New SqlConnection()
                myCmd = New SqlCommand()
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSQL As String = ""
        ' A single StiReport instance is created per call, and only the checked option's block
        ' loads a template into it.
        Dim report As New Stimulsoft.Report.StiReport
        Try
            ' The wait cursor is reset in Finally, and also just before the not-found message, so
            ' the message box does not show a busy cursor.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Option 1: receive records in the date range with no further filter, using the by-day
            ' template.
            If RadioButton1.Checked = True Then
                ' SeekDate formats the picker values into literals that are placed straight into
                ' the SQL text. The date filter is therefore not a parameter, and only the code
                ' filters use AddCodeParams.
                mSQL = " Select * From View_recv  Where Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " Order by Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                ds = New DataSet
                ' The DataSet table is named "View_recv". That name is what RegData exposes to the
                ' template, so it must match the data source name in the .mrt file.
                myAdapter.Fill(ds, "View_recv")
                ' The empty-result check only applies to preview. In design mode the designer
                ' still opens with zero rows, so templates can be edited when no data falls in the
                ' range.
                If mChkprintdata = "P" Then
                    If ds.Tables("View_recv").Rows.Count = 0 Then         'ถ้าไม่พบข้อมูล
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)   'แสดงข้อความไม่พบข้อมูล
                        myConn.Close()                          'ปิดการเชื่อมต่อ
                        Exit Sub
                    End If
                End If
                ' The template is read from myReportPath each time, so an edited .mrt takes effect
                ' on the next run without restarting the form.
                mReportFile = myReportPath & "\Rep_openrecvbyrecvday.mrt"
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportFile)
                ' Variables are assigned through the report indexer after Compile, so they are set
                ' on the compiled report that Show or Design then uses.
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                ' Builds a header line from the translated label texts and the pickers' display
                ' text, for example "From: <begin>  To: <end>".
                report("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text
                report.RegData(ds)
                If mChkprintdata = "P" Then
                    report.Show()
                Else
                    report.Design()
                End If
            End If
            ' Option 2: receive records filtered by Reasoncode, using the reason-code template.
            If RadioButton2.Checked = True Then
                mSQL = " Select * From View_recv  Where Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ' Choosing the code filter: with both boxes filled, the filter is Reasoncode
                ' Between Code1 And Code2. With only Code2, it is Reasoncode = Code2, and with
                ' only Code1 it is Reasoncode = Code1. With both empty there is no code filter.
                ' For example, Code1 "" and Code2 "R05" on SQL Server adds " And Reasoncode=@Code2
                ' ".
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    mSQL = mSQL & " And Reasoncode Between " & ParamName("Code1") & " And " & ParamName("Code2") & " "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    mSQL = mSQL & " And Reasoncode=" & ParamName("Code2") & " "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    mSQL = mSQL & " And Reasoncode=" & ParamName("Code1") & " "
                End If
                mSQL = mSQL & " Order by Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                ' This must run after SelectCommand is assigned and before Fill, because the
                ' placeholders added above need matching values. AddCodeParams applies the same
                ' empty-box rules, so the parameter count always equals the placeholder count.
                AddCodeParams(myAdapter.SelectCommand)
                ds = New DataSet
                myAdapter.Fill(ds, "View_recv")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_recv").Rows.Count = 0 Then         'ถ้าไม่พบข้อมูล
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)   'แสดงข้อความไม่พบข้อมูล
                        myConn.Close()                          'ปิดการเชื่อมต่อ
                        Exit Sub
                    End If
                End If
                mReportFile = myReportPath & "\Rep_openrecvbyrecvreasoncode.mrt"
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportFile)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                ' The code labels and values are always appended, even when a code box is empty,
                ' so an unused bound shows as an empty value in the header.
                report("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text & "   " & LbCode1.Text & ": " & TxtCode1.Text & "  " & LbCode2.Text & ": " & TxtCode2.Text
                report.RegData(ds)
                If mChkprintdata = "P" Then
                    report.Show()
                Else
                    report.Design()
                End If
            End If
            ' Option 3: the same date and code-range logic as option 2, applied to Locationcode,
            ' with the location template.
            If RadioButton3.Checked = True Then
                mSQL = " Select * From View_recv  Where Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    mSQL = mSQL & " And Locationcode Between " & ParamName("Code1") & " And " & ParamName("Code2") & " "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    mSQL = mSQL & " And Locationcode=" & ParamName("Code2") & " "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    mSQL = mSQL & " And Locationcode=" & ParamName("Code1") & " "
                End If
                mSQL = mSQL & " Order by Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                AddCodeParams(myAdapter.SelectCommand)
                ds = New DataSet
                myAdapter.Fill(ds, "View_recv")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_recv").Rows.Count = 0 Then         'ถ้าไม่พบข้อมูล
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)   'แสดงข้อความไม่พบข้อมูล
                        myConn.Close()                          'ปิดการเชื่อมต่อ
                        Exit Sub
                    End If
                End If
                mReportFile = myReportPath & "\Rep_openrecvbyrecvlocationcode.mrt"
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportFile)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text & "   " & LbCode1.Text & ": " & TxtCode1.Text & "  " & LbCode2.Text & ": " & TxtCode2.Text
                report.RegData(ds)
                If mChkprintdata = "P" Then
                    report.Show()
                Else
                    report.Design()
                End If
            End If
            ' Option 4: the same logic applied to Usercode, with the user-code template.
            If RadioButton4.Checked = True Then
                mSQL = " Select * From View_recv  Where Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    mSQL = mSQL & " And Usercode Between " & ParamName("Code1") & " And " & ParamName("Code2") & " "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    mSQL = mSQL & " And Usercode=" & ParamName("Code2") & " "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    mSQL = mSQL & " And Usercode=" & ParamName("Code1") & " "
                End If
                mSQL = mSQL & " Order by Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                AddCodeParams(myAdapter.SelectCommand)
                ds = New DataSet
                myAdapter.Fill(ds, "View_recv")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_recv").Rows.Count = 0 Then         'ถ้าไม่พบข้อมูล
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)   'แสดงข้อความไม่พบข้อมูล
                        myConn.Close()                          'ปิดการเชื่อมต่อ
                        Exit Sub
                    End If
                End If
                mReportFile = myReportPath & "\Rep_openrecvbyrecvusercode.mrt"
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportFile)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text & "   " & LbCode1.Text & ": " & TxtCode1.Text & "  " & LbCode2.Text & ": " & TxtCode2.Text
                report.RegData(ds)
                If mChkprintdata = "P" Then
                    report.Show()
                Else
                    report.Design()
                End If
            End If
            ' Option 5: the same unfiltered query as option 1, but it feeds the detail-by-day
            ' template.
            If RadioButton5.Checked = True Then
                mSQL = " Select * From View_recv  Where Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " Order by Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                ds = New DataSet
                myAdapter.Fill(ds, "View_recv")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_recv").Rows.Count = 0 Then         'ถ้าไม่พบข้อมูล
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)   'แสดงข้อความไม่พบข้อมูล
                        myConn.Close()                          'ปิดการเชื่อมต่อ
                        Exit Sub
                    End If
                End If
                mReportFile = myReportPath & "\Rep_openrecvdetailbyrecvday.mrt"
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportFile)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text
                report.RegData(ds)
                If mChkprintdata = "P" Then
                    report.Show()
                Else
                    report.Design()
                End If
            End If
            ' Option 6: the first of the View_open options. It applies the date range only and
            ' uses the open-by-day template.
            If RadioButton6.Checked = True Then
                mSQL = " Select * From View_open  Where Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " Order by Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                ds = New DataSet
                ' From here on the table is named "View_open", and the not-found check must read
                ' the same name. Reading Tables("View_recv") here would return Nothing.
                myAdapter.Fill(ds, "View_open")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_open").Rows.Count = 0 Then         'ถ้าไม่พบข้อมูล
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)   'แสดงข้อความไม่พบข้อมูล
                        myConn.Close()                          'ปิดการเชื่อมต่อ
                        Exit Sub
                    End If
                End If
                mReportFile = myReportPath & "\Rep_openrecvbyopenday.mrt"
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportFile)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text
                report.RegData(ds)
                If mChkprintdata = "P" Then
                    report.Show()
                Else
                    report.Design()
                End If
            End If
            ' Option 7: View_open filtered by Reasoncode, using the same empty-box cases as option
            ' 2.
            If RadioButton7.Checked = True Then
                mSQL = " Select * From View_open  Where Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    mSQL = mSQL & " And Reasoncode Between " & ParamName("Code1") & " And " & ParamName("Code2") & " "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    mSQL = mSQL & " And Reasoncode=" & ParamName("Code2") & " "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    mSQL = mSQL & " And Reasoncode=" & ParamName("Code1") & " "
                End If
                mSQL = mSQL & " Order by Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                AddCodeParams(myAdapter.SelectCommand)
                ds = New DataSet
                myAdapter.Fill(ds, "View_open")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_open").Rows.Count = 0 Then         'ถ้าไม่พบข้อมูล
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)   'แสดงข้อความไม่พบข้อมูล
                        myConn.Close()                          'ปิดการเชื่อมต่อ
                        Exit Sub
                    End If
                End If
                mReportFile = myReportPath & "\Rep_openrecvbyopenreasoncode.mrt"
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportFile)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text & "   " & LbCode1.Text & ": " & TxtCode1.Text & "  " & LbCode2.Text & ": " & TxtCode2.Text
                report.RegData(ds)
                If mChkprintdata = "P" Then
                    report.Show()
                Else
                    report.Design()
                End If
            End If
            ' Option 8: View_open filtered by Locationcode, using the same empty-box cases as
            ' option 3.
            If RadioButton8.Checked = True Then
                mSQL = " Select * From View_open  Where Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    mSQL = mSQL & " And Locationcode Between " & ParamName("Code1") & " And " & ParamName("Code2") & " "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    mSQL = mSQL & " And Locationcode=" & ParamName("Code2") & " "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    mSQL = mSQL & " And Locationcode=" & ParamName("Code1") & " "
                End If
                mSQL = mSQL & " Order by Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                AddCodeParams(myAdapter.SelectCommand)
                ds = New DataSet
                myAdapter.Fill(ds, "View_open")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_open").Rows.Count = 0 Then         'ถ้าไม่พบข้อมูล
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)   'แสดงข้อความไม่พบข้อมูล
                        myConn.Close()                          'ปิดการเชื่อมต่อ
                        Exit Sub
                    End If
                End If
                mReportFile = myReportPath & "\Rep_openrecvbyopenlocationcode.mrt"
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportFile)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text & "   " & LbCode1.Text & ": " & TxtCode1.Text & "  " & LbCode2.Text & ": " & TxtCode2.Text
                report.RegData(ds)
                If mChkprintdata = "P" Then
                    report.Show()
                Else
                    report.Design()
                End If
            End If
            ' Option 9: View_open split by the Closeacc flag, using the close-account template.
            If RadioButton9.Checked = True Then
                mSQL = " Select * From View_open  Where Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ' The checkbox selects one of two values rather than turning a filter on or off.
                ' Checked keeps only rows with Closeacc 'Y', and unchecked keeps only rows with
                ' 'N', so no setting returns both.
                If ChkClose.Checked = True Then
                    mSQL = mSQL & " And Closeacc = 'Y' "
                Else
                    mSQL = mSQL & " And Closeacc = 'N' "
                End If
                mSQL = mSQL & " Order by Days,Docno "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                ds = New DataSet
                myAdapter.Fill(ds, "View_open")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_open").Rows.Count = 0 Then         'ถ้าไม่พบข้อมูล
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)   'แสดงข้อความไม่พบข้อมูล
                        myConn.Close()                          'ปิดการเชื่อมต่อ
                        Exit Sub
                    End If
                End If
                mReportFile = myReportPath & "\Rep_openrecvbycloseacc.mrt"
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportFile)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                ' The checkbox caption is added to the header only when it is checked. The 'N'
                ' case shows the date range alone.
                report("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text & "  " & If(ChkClose.Checked, ChkClose.Text, "")
                report.RegData(ds)
                If mChkprintdata = "P" Then
                    report.Show()
                Else
                    report.Design()
                End If
            End If
            ' Option 10: View_open filtered by Usercode, using the same empty-box cases as option
            ' 4.
            If RadioButton10.Checked = True Then
                mSQL = " Select * From View_open  Where Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    mSQL = mSQL & " And Usercode Between " & ParamName("Code1") & " And " & ParamName("Code2") & " "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    mSQL = mSQL & " And Usercode=" & ParamName("Code2") & " "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    mSQL = mSQL & " And Usercode=" & ParamName("Code1") & " "
                End If
                mSQL = mSQL & " Order by Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                AddCodeParams(myAdapter.SelectCommand)
                ds = New DataSet
                myAdapter.Fill(ds, "View_open")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_open").Rows.Count = 0 Then         'ถ้าไม่พบข้อมูล
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)   'แสดงข้อความไม่พบข้อมูล
                        myConn.Close()                          'ปิดการเชื่อมต่อ
                        Exit Sub
                    End If
                End If
                mReportFile = myReportPath & "\Rep_openrecvbyopenusercode.mrt"
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportFile)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text & "   " & LbCode1.Text & ": " & TxtCode1.Text & "  " & LbCode2.Text & ": " & TxtCode2.Text
                report.RegData(ds)
                If mChkprintdata = "P" Then
                    report.Show()
                Else
                    report.Design()
                End If
            End If
            ' Option 11: View_open with the date range only, feeding the detail-by-open-day
            ' template.
            If RadioButton11.Checked = True Then
                mSQL = " Select * From View_open  Where Days Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " Order by Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
                End Select
                ds = New DataSet
                myAdapter.Fill(ds, "View_open")
                If mChkprintdata = "P" Then
                    If ds.Tables("View_open").Rows.Count = 0 Then         'ถ้าไม่พบข้อมูล
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)   'แสดงข้อความไม่พบข้อมูล
                        myConn.Close()                          'ปิดการเชื่อมต่อ
                        Exit Sub
                    End If
                End If
                mReportFile = myReportPath & "\Rep_openrecvdetailbyopenday.mrt"
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportFile)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text
                report.RegData(ds)
                If mChkprintdata = "P" Then
                    report.Show()
                Else
                    report.Design()
                End If
            End If
            myConn.Close()                              'ปิดการเชื่อมต่อ
        Catch err As Exception
            MessageBox.Show(mErrorMsg & err.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)   'แสดงความผิดพลาด
        Finally
            Cursor.Current = Cursors.Default                'กำหนด Cursor เป็นลูกศร
            myConn.Close()                                  'ปิดการเชื่อมต่อ
        End Try
    End Sub

    ''' <summary>
    ''' Options without a code filter show only the date pickers. They hide the code boxes without
    ''' clearing them, which has no effect on the report because their PrintData blocks never read
    ''' TxtCode1 or TxtCode2.
    ''' </summary>
    Private Sub RadioButton1_Click(sender As Object, e As System.EventArgs) Handles RadioButton1.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtCode1.Visible = False
        LbCode1.Visible = False
        TxtCode2.Visible = False
        LbCode2.Visible = False
        BtnSeek.Visible = False
        BtnSeek2.Visible = False
        ChkClose.Visible = False
    End Sub

    ''' <summary>
    ''' Options that use a code filter clear both boxes when chosen. This stops codes picked for
    ''' another field, such as a reason code, from being applied as a location or user code.
    ''' </summary>
    Private Sub RadioButton2__Click(sender As Object, e As System.EventArgs) Handles RadioButton2.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        LbCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        LbCode2.Visible = True
        BtnSeek.Visible = True
        BtnSeek2.Visible = True
        ChkClose.Visible = False
    End Sub

    Private Sub RadioButton3__Click(sender As Object, e As System.EventArgs) Handles RadioButton3.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        LbCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        LbCode2.Visible = True
        BtnSeek.Visible = True
        BtnSeek2.Visible = True
        ChkClose.Visible = False
    End Sub

    Private Sub RadioButton4__Click(sender As Object, e As System.EventArgs) Handles RadioButton4.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        LbCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        LbCode2.Visible = True
        BtnSeek.Visible = True
        BtnSeek2.Visible = True
        ChkClose.Visible = False
    End Sub

    Private Sub RadioButton5_Click(sender As Object, e As EventArgs) Handles RadioButton5.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtCode1.Visible = False
        LbCode1.Visible = False
        TxtCode2.Visible = False
        LbCode2.Visible = False
        BtnSeek.Visible = False
        BtnSeek2.Visible = False
        ChkClose.Visible = False
    End Sub

    Private Sub RadioButton6_Click(sender As Object, e As EventArgs) Handles RadioButton6.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtCode1.Visible = False
        LbCode1.Visible = False
        TxtCode2.Visible = False
        LbCode2.Visible = False
        BtnSeek.Visible = False
        BtnSeek2.Visible = False
        ChkClose.Visible = False
    End Sub

    Private Sub RadioButton7__Click(sender As Object, e As EventArgs) Handles RadioButton7.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        LbCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        LbCode2.Visible = True
        BtnSeek.Visible = True
        BtnSeek2.Visible = True
        ChkClose.Visible = False
    End Sub

    Private Sub RadioButton8__Click(sender As Object, e As EventArgs) Handles RadioButton8.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        LbCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        LbCode2.Visible = True
        BtnSeek.Visible = True
        BtnSeek2.Visible = True
        ChkClose.Visible = False
    End Sub

    ''' <summary>
    ''' Option 9 is the only handler that shows ChkClose, the box its PrintData block reads to
    ''' choose between Closeacc 'Y' and 'N'.
    ''' </summary>
    Private Sub RadioButton9__Click(sender As Object, e As EventArgs) Handles RadioButton9.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtCode1.Visible = False
        LbCode1.Visible = False
        TxtCode2.Visible = False
        LbCode2.Visible = False
        BtnSeek.Visible = False
        BtnSeek2.Visible = False
        ChkClose.Visible = True
    End Sub

    Private Sub RadioButton10__Click(sender As Object, e As EventArgs) Handles RadioButton10.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        LbCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        LbCode2.Visible = True
        BtnSeek.Visible = True
        BtnSeek2.Visible = True
        ChkClose.Visible = False
    End Sub

    Private Sub RadioButton11_Click(sender As Object, e As EventArgs) Handles RadioButton11.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtCode1.Visible = False
        LbCode1.Visible = False
        TxtCode2.Visible = False
        LbCode2.Visible = False
        BtnSeek.Visible = False
        BtnSeek2.Visible = False
        ChkClose.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the lookup dialog that matches the checked option's code type: reasons for options 2
    ''' and 7, locations for 3 and 8, and persons for 4 and 10. The dialog is modal, so the code
    ''' below runs only after it closes.
    ''' </summary>
    Private Sub BtnSeek_Click(sender As Object, e As EventArgs) Handles BtnSeek.Click
        If RadioButton2.Checked = True Or RadioButton7.Checked = True Then
            Dim frm As Frm_seekreason
            frm = New Frm_seekreason
            frm.Location = New System.Drawing.Point(129, 101)
            frm.ShowDialog(Me)
        End If
        If RadioButton3.Checked = True Or RadioButton8.Checked = True Then
            Dim frm As Frm_seeklocationcode
            frm = New Frm_seeklocationcode
            frm.Location = New System.Drawing.Point(129, 101)
            frm.ShowDialog(Me)
        End If
        If RadioButton4.Checked = True Or RadioButton10.Checked Then
            Dim frm As Frm_seekpersoncode
            frm = New Frm_seekpersoncode
            frm.Location = New System.Drawing.Point(129, 101)
            frm.ShowDialog(Me)
        End If
        ' The result is read from the shared myFormParameterStrA. Whatever non-blank value it
        ' holds after the dialog closes goes into TxtCode1, and a blank or whitespace-only value
        ' leaves the box unchanged.
        If Trim(myFormParameterStrA).Length > 0 Then
            TxtCode1.Text = myFormParameterStrA
        End If
    End Sub

    ''' <summary>
    ''' Does the same as BtnSeek but fills the upper bound. The chosen value lands in TxtCode2,
    ''' which PrintData uses as the second Between bound or as the only equality value.
    ''' </summary>
    Private Sub BtnSeek2_Click(sender As Object, e As EventArgs) Handles BtnSeek2.Click
        If RadioButton2.Checked = True Or RadioButton7.Checked = True Then
            Dim frm As Frm_seekreason
            frm = New Frm_seekreason
            frm.Location = New System.Drawing.Point(129, 101)
            frm.ShowDialog(Me)
        End If
        If RadioButton3.Checked = True Or RadioButton8.Checked = True Then
            Dim frm As Frm_seeklocationcode
            frm = New Frm_seeklocationcode
            frm.Location = New System.Drawing.Point(129, 101)
            frm.ShowDialog(Me)
        End If
        If RadioButton4.Checked = True Or RadioButton10.Checked Then
            Dim frm As Frm_seekpersoncode
            frm = New Frm_seekpersoncode
            frm.Location = New System.Drawing.Point(129, 101)
            frm.ShowDialog(Me)
        End If
        ' The same non-blank rule applies: a blank shared value leaves TxtCode2 as it was.
        If Trim(myFormParameterStrA).Length > 0 Then
            TxtCode2.Text = myFormParameterStrA
        End If
    End Sub
End Class
