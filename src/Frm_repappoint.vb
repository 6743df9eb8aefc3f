Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

''' <summary>
''' Prints the appointments (table Appoint, registered as "Appoint") of a range of appointment days:
''' all of them, by appointment code or by contract.
''' </summary>
Public Class Frm_repappoint
    ''' <summary>
    ''' Flags default to "Y". Only an "N" read from Permission disables printing or designing.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"

    ''' <summary>
    ''' The language file is applied before the caption is stored and before ClearText selects the
    ''' first card type.
    ''' </summary>
    Private Sub Frm_repappoint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub

    Private Sub SetLanguage()
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not (System.IO.File.Exists(mFilename)) Then Exit Sub
        Using sr As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            ' The card-type list is cleared only once the language file is known to exist, so the
            ' CMB lines refill it. ClearText then needs at least one entry, because it selects
            ' index 0.
            ComboCardtype.Items.Clear()
            Dim ln As String = sr.ReadLine()
            Do While Not (ln Is Nothing)
                Dim lnArr() As String = Split(ln, ",")
                Dim Objtype = Trim(lnArr(0))
                If Objtype = "LAB" Or Objtype = "BTN" Or Objtype = "CHB" Or Objtype = "TOT" Or Objtype = "GRB" Or Objtype = "TAB" Then ShowLangText(Me, TabControl, ToolTip, lnArr)
                If Objtype = "RBT" Then ShowLangRadio(Me, TabControl, lnArr)
                If Objtype = "CMB" Then ShowLangCombo(Me, TabControl, lnArr)
                If Objtype = "FRM" Then ShowLangForm(Me, lnArr)
                If Objtype = "TST" Or Objtype = "TSP" Then ShowLangToolStrip(Me, lnArr)
                If Objtype = "MSG" Then
                    If lnArr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "ERR" Then mErrorMsg = ShowLangMSG(lnArr(1), lnArr)
                End If
                ln = sr.ReadLine()
                ' Reading stops at end of file or at the first blank line, because Trim turns
                ' Nothing into an empty string.
                If Trim(ln).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub

    ' OleDb (type 0) binds "?" by position, so parameters are added in the order of the SQL text.
    Private Function SqlParam(ByVal mValue As Object) As String
        Dim myParam As Object = myCmd.CreateParameter()
        ' Names come from the current parameter count: @p0, @p1 and so on. They are unique within
        ' a command, and each OpenConn starts a new command, so numbering restarts at zero.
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
        myConn.ConnectionString = myStrConn
        myConn.Open()
        ' The command is bound to the new connection here, so callers only set CommandText and add
        ' parameters.
        myCmd.Connection = myConn
        myCmd.CommandType = CommandType.Text
    End Sub

    Private Sub CleckPermission()
        Try
            Call OpenConn()
            ' Concatenating with "" passes myUserCode as a string.
            myCmd.CommandText = "Select * From Permission Where Usercode=" & SqlParam("" & myUserCode) & " And Formname=" & SqlParam(Me.Name)
            mySqldr = myCmd.ExecuteReader
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
            End If
            ' The reader is not closed on its own; closing the connection ends it.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_repappoint_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward, and Up moves it back. The function-key checks follow
        ' separately: F4 clear, F5 preview, F6 designer, F9 close, F12 switch mode, Ctrl+L
        ' language editor unless myVersion is "SS".
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData("P")
        If e.KeyCode = Keys.F6 Then Call PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim FRM As New Frm_language
                FRM.Location = New Point(129, 101)
                FRM.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_repappoint_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()
        ' Both days are set to today, the card type to its first entry (which PrintData treats as
        ' no card-type filter), and option 1 is checked.
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.DateTime = Date.Now
        ComboCardtype.SelectedIndex = 0
        RadioButton1.Checked = True
        ' Setting Checked in code does not raise Click, so the handler is called directly to hide
        ' the code box and its labels.
        Call RadioButton_Click(RadioButton1, EventArgs.Empty)
        RadioButton1.Focus()
    End Sub

    ' Option 1 needs only the days and card type; 2 adds the appointment code, 3 the contract.
    Private Sub RadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click, RadioButton2.Click, RadioButton3.Click
        ' The code is cleared on every option change, so a code picked for one option is not used
        ' as a filter by another.
        TxtCode1.Text = ""
        TxtCode1.Visible = Not RadioButton1.Checked
        BtnSeek1.Visible = Not RadioButton1.Checked
        LbAppointcode.Visible = RadioButton2.Checked
        LbContract.Visible = RadioButton3.Checked
    End Sub

    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        Dim FRM As Form
        ' Option 2 looks up appointment codes. Otherwise the lookup is for contracts, using
        ' Frm_seekarcredit when card type index 2 is chosen and Frm_seekarcard for any other.
        If RadioButton2.Checked = True Then
            FRM = New Frm_seekappointcode
        ElseIf ComboCardtype.SelectedIndex = 2 Then
            FRM = New Frm_seekarcredit
        Else
            FRM = New Frm_seekarcard
        End If
        FRM.Location = New Point(129, 101)
        FRM.ShowDialog(Me)
        ' The lookup form returns its choice through myFormParameterStrA. An empty value leaves
        ' the box unchanged.
        If Trim(myFormParameterStrA).Length > 0 Then TxtCode1.Text = myFormParameterStrA
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

    ''' <summary>
    ''' "P" previews the report of the option checked, any other value opens the designer.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' Preview needs print permission and the designer needs design permission. F5 and F6 reach
        ' this method even when the buttons are disabled.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim mFile As String = "Rep_appointbyday"
        Dim mTitle As String = RadioButton1.Text
        ' The filter text printed on the report is built from the labels' current, possibly
        ' translated, texts and the values entered.
        Dim mCondition As String = LbDaybegin.Text & ": " & Txtdaybegin.Text & "  " & LbDayend.Text & ": " & Txtdayend.Text & "  " & LbCardtype.Text & ": " & ComboCardtype.Text
        Dim mOrder As String = " Order By Appointday,Docno"
        Dim mSql As String
        Try
            Cursor.Current = Cursors.WaitCursor
            Call OpenConn()
            ' Both ends of the range are included, and only the date part of each picker is used.
            ' For example, begin and end on the same day select that one day.
            mSql = "Select * From Appoint Where Appointday Between " & SqlParam(Txtdaybegin.DateTime.Date) & " And " & SqlParam(Txtdayend.DateTime.Date)
            ' The first character of the card-type text is the code stored in Cardtype; index 0
            ' applies no card-type filter.
            If ComboCardtype.SelectedIndex <> 0 Then mSql &= " And Cardtype=" & SqlParam(Mid(ComboCardtype.Text, 1, 1))
            If RadioButton2.Checked = True Then
                ' An empty code selects every code, but the report file, title and sort order
                ' still switch to the chosen option.
                If Trim(TxtCode1.Text).Length > 0 Then mSql &= " And Appointcode=" & SqlParam(TxtCode1.Text)
                mOrder = " Order By Appointcode,Appointday,Docno"
                mFile = "Rep_appointbycode"
                mTitle = RadioButton2.Text
                mCondition &= "  " & LbAppointcode.Text & ": " & TxtCode1.Text
            ElseIf RadioButton3.Checked = True Then
                If Trim(TxtCode1.Text).Length > 0 Then mSql &= " And Contractno=" & SqlParam(TxtCode1.Text)
                mOrder = " Order By Contractno,Appointday,Docno"
                mFile = "Rep_appointbycontract"
                mTitle = RadioButton3.Text
                mCondition &= "  " & LbContract.Text & ": " & TxtCode1.Text
            End If
            myCmd.CommandText = mSql & mOrder
            Select Case myDatabasetype
                Case 0
                    ' The adapter wraps myCmd, which already holds the parameters added by
                    ' SqlParam, so Fill runs the query with them.
                    myAdapter = New OleDbDataAdapter(DirectCast(myCmd, OleDbCommand))
                Case 1
                    myAdapter = New SqlDataAdapter(DirectCast(myCmd, SqlCommand))
                Case 2
                    myAdapter = New MySqlDataAdapter(DirectCast(myCmd, MySqlCommand))
            End Select
            Dim ds As New DataSet
            myAdapter.Fill(ds, "Appoint")
            ' An empty result only stops the preview. The designer still opens, with no data.
            If mChkprintdata = "P" And ds.Tables("Appoint").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            ' The template file comes from the option chosen and is loaded from myReportPath. The
            ' report is compiled before its variables are set.
            myReport.Load(myReportPath & "\" & mFile & ".mrt")
            myReport.Compile()
            myReport("Showcondition") = mCondition
            myReport("Companyname") = myCompanyName
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            myReport("Showtitle") = mTitle
            ' The table is named "Appoint", the name under which the template reads its data.
            myReport.RegData(ds)
            If mChkprintdata = "P" Then
                myReport.Show()
            Else
                myReport.Design()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' This also runs after the early exit for an empty result, restoring the cursor and
            ' closing the connection.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
