Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

''' <summary>
''' Address labels or letters for the customers of Arhistory (registered as "Arhistory"): by hirer
''' code, or the hirers of the contracts (Arcardhead, Arcredithead) made between two days, of a
''' collector or of a zone, with the card type and card status filters of the report forms. Each row
''' gets Sendaddr1/Sendaddr2, the address its Senddoc names (1 card, 2 contact, 3 office).
''' </summary>
Public Class Frm_directmail
    ''' <summary>
    ''' Both rights start as allowed until CleckPermission finds a Permission row. mCanprint gates
    ''' the preview and mCandesign the designer.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' SetLanguage replaces these two messages from the language file's MSG lines with the keys ERR
    ''' and NFD.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"

    ''' <summary>
    ''' The language file is applied before the title is captured, and ClearText sets the default
    ''' filters last.
    ''' </summary>
    Private Sub Frm_directmail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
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
            ' The three combos are emptied so that the CMB lines handled below supply their items.
            ' ClearText selects index 0 in each, so the file is expected to fill all three.
            ComboPrinttype.Items.Clear()
            ComboCardtype.Items.Clear()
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
                If Objtype = "MSG" Then
                    If lnArr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "ERR" Then mErrorMsg = ShowLangMSG(lnArr(1), lnArr)
                End If
                ln = sr.ReadLine()
                ' A blank line or the end of the file (Nothing, which Trim turns into "") ends the
                ' reading.
                If Trim(ln).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub

    ' OleDb (type 0) binds "?" by position, so parameters are added in the order of the SQL text.
    Private Function SqlParam(ByVal mValue As Object) As String
        Dim myParam As Object = myCmd.CreateParameter()
        ' Names come from the current count, so the calls give @p0, @p1, @p2 in turn and are
        ' unique within one command. OpenConn's new command starts the count at 0 again.
        myParam.ParameterName = "@p" & myCmd.Parameters.Count
        myParam.Value = mValue
        myCmd.Parameters.Add(myParam)
        If myDatabasetype = 0 Then Return "?"
        Return myParam.ParameterName
    End Function

    ' A new connection and command of the database type (0 OleDb, 1 SQL Server, 2 MySQL), opened.
    Private Sub OpenConn()
        ' Every call creates new objects, so each query starts with an empty parameter collection.
        ' The adapters in PrintData rely on myCmd being the command type of the selected provider.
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
        myCmd.Connection = myConn
        myCmd.CommandType = CommandType.Text
    End Sub

    Private Sub CleckPermission()
        Try
            Call OpenConn()
            ' Concatenating with "" turns the user code into a string before it is bound.
            myCmd.CommandText = "Select * From Permission Where Usercode=" & SqlParam("" & myUserCode) & " And Formname=" & SqlParam(Me.Name)
            mySqldr = myCmd.ExecuteReader
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' PrintData checks both rights again, because F5 and F6 bypass these buttons.
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_directmail_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        ' The function keys are checked after the navigation keys: F4 clears, F5 previews, F6
        ' designs, F9 closes, and F12 toggles the title's mode.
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

    Private Sub Frm_directmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character after KeyDown has sent a Tab for it.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()
        ' Resets all filters to their defaults: the first print type, today for both days, the
        ' first card type and card status, and option 1.
        ComboPrinttype.SelectedIndex = 0
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.DateTime = Date.Now
        ComboCardtype.SelectedIndex = 0
        ComboCardstatus.SelectedIndex = 0
        RadioButton1.Checked = True
        ' Setting Checked in code does not raise Click, so the handler is called directly to make
        ' the visible controls match option 1.
        Call RadioButton_Click(RadioButton1, EventArgs.Empty)
        RadioButton1.Focus()
    End Sub

    ' Option 1 takes a hirer code range, 2 the contract days, 3 and 4 a collector or zone range;
    ' 2 to 4 choose the hirers through their contracts.
    Private Sub RadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click, RadioButton2.Click, RadioButton3.Click, RadioButton4.Click
        ' The days are shown only for option 2. Card type and status are hidden for option 1
        ' because they filter contracts, and the code range is hidden for option 2.
        LbBeginday.Visible = RadioButton2.Checked
        Txtdaybegin.Visible = RadioButton2.Checked
        LbEndday.Visible = RadioButton2.Checked
        Txtdayend.Visible = RadioButton2.Checked
        LbCardtype.Visible = Not RadioButton1.Checked
        ComboCardtype.Visible = Not RadioButton1.Checked
        LbStatus.Visible = Not RadioButton1.Checked
        ComboCardstatus.Visible = Not RadioButton1.Checked
        ' The code boxes are emptied on every switch because a hirer code, a collector code and a
        ' zone code mean different things.
        TxtCode1.Text = ""
        TxtCode2.Text = ""
        LbBegincode.Visible = Not RadioButton2.Checked
        TxtCode1.Visible = Not RadioButton2.Checked
        BtnSeek1.Visible = Not RadioButton2.Checked
        LbEndcode.Visible = Not RadioButton2.Checked
        TxtCode2.Visible = Not RadioButton2.Checked
        BtnSeek2.Visible = Not RadioButton2.Checked
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click, BtnSeek2.Click
        Dim FRM As Form
        ' Option 3 looks up collectors, option 4 zones, and any other option hirers. The chosen
        ' code goes into the box whose button was pressed.
        If RadioButton3.Checked = True Then
            FRM = New Frm_seekpersoncode
        ElseIf RadioButton4.Checked = True Then
            FRM = New Frm_seekzonecode
        Else
            FRM = New Frm_seekarhistory
        End If
        FRM.Location = New Point(129, 101)
        FRM.ShowDialog(Me)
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

    ' The filter on one field: both code boxes give a range, one box an exact match, none no filter.
    Private Function CodeSql(ByVal mField As String) As String
        ' For example, "A001" and "A100" give " And IDCard Between @p0 And @p1", an inclusive
        ' range. "A050" in either box alone gives " And IDCard=@p0", because the empty box adds
        ' nothing to the concatenation. Two empty boxes give no filter.
        If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
            Return " And " & mField & " Between " & SqlParam(TxtCode1.Text) & " And " & SqlParam(TxtCode2.Text)
        ElseIf TxtCode1.Text <> "" Or TxtCode2.Text <> "" Then
            Return " And " & mField & "=" & SqlParam(TxtCode1.Text & TxtCode2.Text)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' "P" previews the labels (Rep_directmaillabel) or letters (Rep_directmailletter), any other
    ''' value opens the designer.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' The right that applies depends on the mode requested: printing for "P", design for
        ' anything else.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim mTitle As String = RadioButton1.Text
        Dim mCondition As String = ""
        ' The base query leaves out rows with a blank IDCard, and each option appends its filters
        ' to it.
        Dim mSql As String = "Select IDCard,Artitle,Arname,Araddr1,Araddr2,Araddr1_raw,Araddr2_raw,Araddr1_office,Araddr2_office,Artel,Senddoc From Arhistory Where IDCard <> '' "
        Dim mHead As String
        Dim mWhere As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            Call OpenConn()
            If RadioButton1.Checked = True Then
                mSql &= CodeSql("IDCard")
                mCondition = LbBegincode.Text & ": " & TxtCode1.Text & "  " & LbEndcode.Text & ": " & TxtCode2.Text
            Else
                ' The contract filter is written once for each head table searched, so that OleDb's
                ' "?" markers each get their own value in order.
                mSql &= " And ("
                For Each mHead In {"Arcardhead", "Arcredithead"}
                    ' Card type index 0 searches both head tables, 1 only Arcardhead and 2 only
                    ' Arcredithead.
                    If ComboCardtype.SelectedIndex = 0 Or ComboCardtype.SelectedIndex = If(mHead = "Arcardhead", 1, 2) Then
                        ' The first subquery follows the "(" directly and later ones get " Or ".
                        ' For example, option 2 with index 0 yields "IDCard In (Select ...
                        ' Arcardhead ... @p0, @p1, @p2) Or IDCard In (Select ... Arcredithead ...
                        ' @p3, @p4, @p5)".
                        mWhere = If(mSql.EndsWith("("), "", " Or ") & "IDCard In (Select IDCard From " & mHead & " Where Contractno <> '' "
                        If RadioButton2.Checked = True Then
                            mWhere &= " And Days Between " & SqlParam(Txtdaybegin.DateTime.Date) & " And " & SqlParam(Txtdayend.DateTime.Date)
                        Else
                            mWhere &= CodeSql(If(RadioButton3.Checked, "Personcode", "Zonecode"))
                        End If
                        ' Status index 7 applies no status filter. Any other choice matches
                        ' Cardstatus against the first character of the combo's text.
                        If ComboCardstatus.SelectedIndex <> 7 Then mWhere &= " And Cardstatus=" & SqlParam(Mid(ComboCardstatus.Text, 1, 1))
                        mSql &= mWhere & ")"
                    End If
                Next
                mSql &= ")"
                If RadioButton2.Checked = True Then
                    mTitle = RadioButton2.Text
                    mCondition = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text
                Else
                    mTitle = If(RadioButton3.Checked, RadioButton3.Text, RadioButton4.Text)
                    mCondition = LbBegincode.Text & ": " & TxtCode1.Text & "  " & LbEndcode.Text & ": " & TxtCode2.Text
                End If
                mCondition &= "  " & LbCardtype.Text & ": " & ComboCardtype.Text & "  " & LbStatus.Text & ": " & ComboCardstatus.Text
            End If
            myCmd.CommandText = mSql & " Order By IDCard"
            ' Each DirectCast succeeds because OpenConn created myCmd with the same provider as
            ' this branch.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter(DirectCast(myCmd, OleDbCommand))
                Case 1
                    myAdapter = New SqlDataAdapter(DirectCast(myCmd, SqlCommand))
                Case 2
                    myAdapter = New MySqlDataAdapter(DirectCast(myCmd, MySqlCommand))
            End Select
            Dim ds As New DataSet
            ' The table is named Arhistory, the data name the report uses.
            myAdapter.Fill(ds, "Arhistory")
            ' Only a preview stops on an empty result. The designer still opens with no rows, so a
            ' layout can be edited without data.
            If mChkprintdata = "P" And ds.Tables("Arhistory").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The two address columns are added after Fill and set row by row. Senddoc "1" copies
            ' Araddr1_raw and Araddr2_raw, "3" copies the _office pair, and any other value,
            ' including "2" or an empty one, copies Araddr1 and Araddr2. mHead is reused to hold
            ' the suffix.
            ds.Tables("Arhistory").Columns.Add("Sendaddr1")
            ds.Tables("Arhistory").Columns.Add("Sendaddr2")
            For Each mRow As DataRow In ds.Tables("Arhistory").Rows
                Select Case mRow("Senddoc").ToString
                    Case "1"
                        mHead = "_raw"
                    Case "3"
                        mHead = "_office"
                    Case Else
                        mHead = ""
                End Select
                mRow("Sendaddr1") = mRow("Araddr1" & mHead)
                mRow("Sendaddr2") = mRow("Araddr2" & mHead)
            Next
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            ' Print type index 1 loads the letter layout, and any other index loads the label
            ' layout.
            myReport.Load(myReportPath & If(ComboPrinttype.SelectedIndex = 1, "\Rep_directmailletter.mrt", "\Rep_directmaillabel.mrt"))
            ' The variables are assigned through the compiled report's indexer, so Compile has to
            ' come before them.
            myReport.Compile()
            myReport("Showcondition") = mCondition
            myReport("Companyname") = myCompanyName
            myReport("Companyaddr1") = myCompanyAddr1
            myReport("Companyaddr2") = myCompanyAddr2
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
            ' The cursor is restored and the connection closed on every path, including the early
            ' exit on an empty result.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
