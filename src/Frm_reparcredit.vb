Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

''' <summary>
''' The leasing (reducing-balance) card report beside Frm_reparcard: contracts of Arcredithead by
''' contract day, hirer, collector or zone, their instalments (View_arcredit) by contract, and the
''' contracts made in each month of a year. Card status "ALL" (index 7) applies no status filter.
''' </summary>
Public Class Frm_reparcredit
    ''' <summary>
    ''' Permission flags default to "Y", so every action stays allowed when CleckPermission finds no
    ''' Permission row or fails.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' These are default messages, replaced by the MSG lines of the language file. mErrorMsg is
    ''' always shown followed by the exception text.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"

    Private Sub Frm_reparcredit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The language file is applied first, so mFormtext keeps the title as it stands after it.
        ' ClearText runs last so the option layout is set on the loaded controls.
        Call CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub

    Private Sub SetLanguage()
        ' Reads <startup>\Language\<form name>.ns, one comma-separated entry per line, whose first
        ' field names the kind of control. A missing file leaves the designer texts.
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not (System.IO.File.Exists(mFilename)) Then Exit Sub
        Using sr As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            ComboCardstatus.Items.Clear()
            Dim ln As String = sr.ReadLine()
            Do While Not (ln Is Nothing)
                Dim lnArr() As String = Split(ln, ",")
                Dim Objtype = Trim(lnArr(0))
                If Objtype = "LAB" Or Objtype = "BTN" Or Objtype = "CHB" Or Objtype = "TOT" Or Objtype = "GRB" Or Objtype = "TAB" Then ShowLangText(Me, TabControl, ToolTip, lnArr)
                If Objtype = "RBT" Then ShowLangRadio(Me, TabControl, lnArr)
                If Objtype = "CMB" Then ShowLangCombo(Me, TabControl, lnArr)
                If Objtype = "FRM" Then ShowLangForm(Me, lnArr)
                If Objtype = "TST" Or Objtype = "TSP" Then ShowLangToolStrip(Me, lnArr)
                ' For MSG lines the second field picks the message: NFD replaces mNotFoundMsg and
                ' ERR replaces mErrorMsg.
                If Objtype = "MSG" Then
                    If lnArr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "ERR" Then mErrorMsg = ShowLangMSG(lnArr(1), lnArr)
                End If
                ln = sr.ReadLine()
                ' Reading stops at the first blank line as well as at the end of the file. Trim of
                ' Nothing gives "", so the end is caught here too.
                If Trim(ln).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub

    ' OleDb (type 0) binds "?" by position, so parameters are added in the order of the SQL text.
    Private Function SqlParam(ByVal mValue As Object) As String
        ' Parameters go on the shared myCmd, so OpenConn must run first. It makes a new command,
        ' so the names restart at @p0 for each query. E.g. the day option adds @p0 and @p1 for the
        ' two dates, then @p2 for the status.
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@p" & myCmd.Parameters.Count
        myParam.Value = mValue
        myCmd.Parameters.Add(myParam)
        If myDatabasetype = 0 Then Return "?"
        Return myParam.ParameterName
    End Function

    ' A new connection and command of the database type (0 OleDb, 1 SQL Server, 2 MySQL), opened.
    Private Sub OpenConn()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        ' myConn and myCmd are shared with the other methods here. The command is bound to the
        ' opened connection and left for SqlParam and the queries to fill.
        myConn.ConnectionString = myStrConn
        myConn.Open()
        myCmd.Connection = myConn
        myCmd.CommandType = CommandType.Text
    End Sub

    Private Sub CleckPermission()
        Try
            Call OpenConn()
            ' The user code is prefixed with "" so that Nothing goes in as an empty string. The
            ' row is matched on the user and on this form's Name.
            myCmd.CommandText = "Select * From Permission Where Usercode=" & SqlParam("" & myUserCode) & " And Formname=" & SqlParam(Me.Name)
            mySqldr = myCmd.ExecuteReader
            mySqldr.Read()
            ' When no row matches, the defaults stay "Y" and both tool buttons remain enabled.
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any failure, including a connection that doesn't open, is shown with mErrorMsg and
            ' leaves the permissions at their defaults.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_reparcredit_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus to the next control and Up to the previous one, by sending Tab
        ' or Shift+Tab.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F4 Then Call ClearText()
        ' F5 and F6 go through PrintData, so they meet the same permission checks as the tool
        ' buttons.
        If e.KeyCode = Keys.F5 Then Call PrintData("P")
        If e.KeyCode = Keys.F6 Then Call PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        ' Ctrl+L opens Frm_language for this form, passing the form name through
        ' myFormParameterStrA. Nothing happens when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim FRM As New Frm_language
                FRM.Location = New Point(129, 101)
                FRM.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_reparcredit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character after KeyDown has turned it into a Tab, so it doesn't reach
        ' the focused control.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()
        ' Both dates default to today and the year to the current calendar year. PrintData lowers
        ' only a year above 2500 by 543, so 2024 is used as it stands.
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.DateTime = Date.Now
        TxtYear.Text = Year(Date.Now.Date)
        ' Index 0 is the first status. Index 7 means no status filter in PrintData.
        ComboCardstatus.SelectedIndex = 0
        RadioButton1.Checked = True
        ' Setting Checked doesn't raise Click, so the handler is called directly to show the day
        ' boxes of the first option and clear the code boxes.
        Call RadioButton_Click(RadioButton1, EventArgs.Empty)
        RadioButton1.Focus()
    End Sub

    Private Function CheckedOption() As Integer
        ' Returns the 0-based index of the checked option, e.g. RadioButton3 gives 2. With none
        ' checked it gives 0, the contract-day report.
        Dim mRadio() As RadioButton = {RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5, RadioButton6}
        For k As Integer = 0 To mRadio.Length - 1
            If mRadio(k).Checked = True Then Return k
        Next
        Return 0
    End Function

    ' Option 1 takes the contract days, 2 to 5 a code range (hirer, collector, zone, contract), 6 a year.
    Private Sub RadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click, RadioButton2.Click, RadioButton3.Click, RadioButton4.Click, RadioButton5.Click, RadioButton6.Click
        Dim mOption As Integer = CheckedOption()
        ' bCode is true for indexes 1 to 4, the code-range options. Index 0 shows only the dates
        ' and index 5 only the year.
        Dim bCode As Boolean = mOption >= 1 And mOption <= 4
        LbBeginday.Visible = mOption = 0
        Txtdaybegin.Visible = mOption = 0
        LbEndday.Visible = mOption = 0
        Txtdayend.Visible = mOption = 0
        LbYear.Visible = mOption = 5
        TxtYear.Visible = mOption = 5
        ' The code boxes are emptied on every switch, so a code picked for one option isn't read
        ' as another kind of code.
        TxtCode1.Text = ""
        TxtCode2.Text = ""
        LbBegincode.Visible = bCode
        TxtCode1.Visible = bCode
        BtnSeek1.Visible = bCode
        LbEndcode.Visible = bCode
        TxtCode2.Visible = bCode
        BtnSeek2.Visible = bCode
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click, BtnSeek2.Click
        Dim FRM As Form
        ' The lookup follows the option: 1 gives hirers (Frm_seekarhistory), 2 persons, 3 zones,
        ' and 4, through Case Else, contracts.
        Select Case CheckedOption()
            Case 1
                FRM = New Frm_seekarhistory
            Case 2
                FRM = New Frm_seekpersoncode
            Case 3
                FRM = New Frm_seekzonecode
            Case Else
                FRM = New Frm_seekarcredit
        End Select
        FRM.Location = New Point(129, 101)
        FRM.ShowDialog(Me)
        ' The lookup hands its pick back in myFormParameterStrA. An empty value leaves both boxes
        ' unchanged; otherwise the button clicked decides which box gets it.
        If Trim(myFormParameterStrA).Length > 0 Then
            If sender Is BtnSeek2 Then TxtCode2.Text = myFormParameterStrA Else TxtCode1.Text = myFormParameterStrA
        End If
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

    ''' <summary>
    ''' "P" previews the report of the option checked, any other value opens the designer. Both code
    ''' boxes give a range, one box an exact match, none no filter.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' The permission check comes before Try, so a refused action opens no connection.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' mName gives the template suffix per option, e.g. index 2 loads Rep_arcreditbyperson.mrt.
        ' mField has five entries and is only read for indexes 0 to 4, since the year option
        ' groups by month instead.
        Dim mName() As String = {"days", "idcard", "person", "zone", "detailcontract", "analysisyear"}
        Dim mField() As String = {"Days", "IDCard", "Personcode", "Zonecode", "Contractno"}
        Dim mOption As Integer = CheckedOption()
        ' mTable is both the source and the DataSet table name the template binds to. The year
        ' option keeps the name Arcredithead for its monthly totals.
        Dim mTable As String = If(mOption = 4, "View_arcredit", "Arcredithead")
        ' The title is the text of the checked option, found by name inside GroupBox. The options
        ' must therefore stay direct children of it, named RadioButton1 to RadioButton6.
        Dim mTitle As String = GroupBox.Controls("RadioButton" & (mOption + 1)).Text
        Dim mCondition As String = ""
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim mSql As String
        Dim iYear As Integer
        Try
            Cursor.Current = Cursors.WaitCursor
            Call OpenConn()
            If mOption = 5 Then
                ' A year that isn't a number throws here and goes to the Catch. A year above 2500
                ' is lowered by 543, so 2567 becomes 2024.
                iYear = CInt(TxtYear.Text)
                If iYear > 2500 Then iYear = iYear - 543
                ' Gives one row per month of that year, with the count of contracts and the sums
                ' of loan, interest and total. Months without contracts give no row.
                mSql = "Select Month(Days) As Months, Count(Contractno) As Amount, Sum(Loan) As Sumloan, Sum(Interesting) As Suminteresting, "
                mSql &= "Sum(Totalall) As Sumtotalall From Arcredithead Where Year(Days)=" & SqlParam(iYear)
                mCondition = LbYear.Text & ": " & TxtYear.Text & "  "
            Else
                ' The always-true Contractno condition opens a Where clause that every later
                ' filter can extend with " And ".
                mSql = "Select * From " & mTable & " Where Contractno <> '' "
                If mOption = 0 Then
                    mSql &= " And Days Between " & SqlParam(Txtdaybegin.DateTime.Date) & " And " & SqlParam(Txtdayend.DateTime.Date)
                    mCondition = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text & "  "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    ' With both codes filled, the option's column takes the range, e.g. Personcode
                    ' Between @p0 And @p1.
                    mSql &= " And " & mField(mOption) & " Between " & SqlParam(TxtCode1.Text) & " And " & SqlParam(TxtCode2.Text)
                ElseIf TxtCode1.Text <> "" Or TxtCode2.Text <> "" Then
                    ' With one box filled, joining the two gives that box's code alone, e.g. "" &
                    ' "Z01" matches Zonecode='Z01'. With both empty, no code filter is added.
                    mSql &= " And " & mField(mOption) & "=" & SqlParam(TxtCode1.Text & TxtCode2.Text)
                End If
                ' Options 1 to 4 show both code boxes in the condition line, even when they are
                ' empty.
                If mOption > 0 Then mCondition = LbBegincode.Text & ": " & TxtCode1.Text & "  " & LbEndcode.Text & ": " & TxtCode2.Text & "  "
            End If
            ' The status filter is the first character of the chosen text. It comes after the
            ' other conditions and before Group By and Order By, which keeps the parameter order
            ' equal to the text order.
            If ComboCardstatus.SelectedIndex <> 7 Then mSql &= " And Cardstatus=" & SqlParam(Mid(ComboCardstatus.Text, 1, 1))
            mCondition &= LbStatus.Text & ": " & ComboCardstatus.Text
            If mOption = 5 Then
                mSql &= " Group By Month(Days) Order By Month(Days)"
            Else
                ' Instalments run by contract, then item. Head lists run by the option's column,
                ' then contract, e.g. Days,Contractno for the day option.
                mSql &= If(mOption = 4, " Order By Contractno,Item", " Order By " & mField(mOption) & ",Contractno")
            End If
            myCmd.CommandText = mSql
            ' The adapter wraps myCmd, so the parameters SqlParam added go with the query.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter(DirectCast(myCmd, OleDbCommand))
                Case 1
                    myAdapter = New SqlDataAdapter(DirectCast(myCmd, SqlCommand))
                Case 2
                    myAdapter = New MySqlDataAdapter(DirectCast(myCmd, MySqlCommand))
            End Select
            Dim ds As New DataSet
            myAdapter.Fill(ds, mTable)
            ' Only the preview stops on an empty result. The designer still opens with the empty
            ' table, so the template can be edited.
            If mChkprintdata = "P" And ds.Tables(mTable).Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            ' The variables are set after Compile, on the compiled report. Showcondition carries
            ' the filter line built above and Showtitle the option's text.
            myReport.Load(myReportPath & "\Rep_arcreditby" & mName(mOption) & ".mrt")
            myReport.Compile()
            myReport("Showcondition") = mCondition
            myReport("Companyname") = myCompanyName
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            myReport("Showtitle") = mTitle
            myReport.RegData(ds)
            If mChkprintdata = "P" Then
                myReport.Show()
            Else
                myReport.Design()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Finally also runs after the Exit Sub of an empty result, so the cursor is reset and
            ' the connection closed there too.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
