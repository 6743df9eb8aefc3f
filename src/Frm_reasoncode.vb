' Maintains the Reasoncode table, a list of codes with descriptions, through one form that adds,
' updates, deletes, looks up and prints rows. On load it applies the language file, records the
' base title, reads the user's permissions and resets to Add mode. The current mode is carried in
' the form title, so SaveData chooses insert or update by reading it back through ChkMode. Every
' database method builds a fresh connection and command for the provider picked by myDatabasetype,
' held in variables declared outside this class, and AddSqlParam appends parameters to that shared
' command. Keyboard shortcuts and toolstrip buttons both route to the same Save, Delete, Clear and
' Print methods.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class Frm_reasoncode
    ''' <summary>
    ''' Permission flags default to "Y" and are only ever compared with "N", so any other stored
    ''' value, including an empty one, leaves the action allowed.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    ''' <summary>
    ''' Base title captured at load; SetMode combines it with "Add" or "Edit" to produce the title
    ''' that ChkMode later reads.
    ''' </summary>
    Private mFormtext As String = ""
    ''' <summary>
    ''' Default message texts; SetLanguage may replace each one, and mErrorMsg is prefixed to the
    ''' exception text in every Catch block.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    '''''''''''ประกาศตัวแปร''''''''''''''

    Private Sub Frm_reasoncode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' CreateLanguageFileNoGrid runs before SetLanguage reads the language file, and
        ' SetLanguage runs before the title is saved so a translated FRM title becomes the base
        ' for mode titles.
        CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        ' Permissions are read after the language is applied, so a connection error is already
        ' shown with the translated mErrorMsg.
        Call CleckPermission()
        ' Leaves the form empty and in Add mode.
        Call ClearText()
    End Sub

    Private Sub SetLanguage()
        ' For this form the file read is StartupPath\Language\Frm_reasoncode.ns; if it does not
        ' exist, all texts keep their defaults.
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not (System.IO.File.Exists(mFilename)) Then Exit Sub
        Using sr As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            Dim ln As String = sr.ReadLine()
            Do While Not (ln Is Nothing)
                ' The first comma-separated field is the object type code and selects which helper
                ' receives the whole field array.
                Dim lnArr() As String = Split(ln, ",")
                Dim Objtype = Trim(lnArr(0))
                If Objtype = "LAB" Or Objtype = "BTN" Or Objtype = "CHB" Or Objtype = "TOT" Or Objtype = "GRB" Or Objtype = "TAB" Then ShowLangText(Me, TabControl, ToolTip, lnArr)
                If Objtype = "RBT" Then ShowLangRadio(Me, TabControl, lnArr)
                If Objtype = "CMB" Then ShowLangCombo(Me, TabControl, lnArr)
                If Objtype = "FRM" Then ShowLangForm(Me, lnArr)
                If Objtype = "TST" Or Objtype = "TSP" Then ShowLangToolStrip(Me, lnArr)
                ' For MSG lines the second field names the message to replace; for example, a line
                ' starting "MSG,DEL" sets mDeleteMsg to whatever ShowLangMSG returns.
                If Objtype = "MSG" Then
                    If lnArr(1) = "ADD" Then mAddMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "EDT" Then mEditMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "DEL" Then mDeleteMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "WAN" Then mWarningMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "DUP" Then mDupMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "ERR" Then mErrorMsg = ShowLangMSG(lnArr(1), lnArr)
                End If
                ln = sr.ReadLine()
                ' Reading stops at the first blank line, so anything after it in the file is never
                ' applied.
                If Trim(ln).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Adds a named parameter to the shared myCmd and returns the placeholder to embed in the SQL
    ''' text, so it must be called after myCmd has been created for the current provider.
    ''' </summary>
    Private Function AddSqlParam(ByVal mParamName As String, ByVal mParamValue As Object) As String
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@" & mParamName
        myParam.Value = mParamValue
        myCmd.Parameters.Add(myParam)
        ' OleDb (type 0) binds parameters by position with "?", so each statement must call
        ' AddSqlParam in the same order its placeholders appear; the other providers bind by the
        ' "@" name.
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mParamName
    End Function

    ''' <summary>
    ''' Loads this user's row for this form from Permission and disables toolstrip buttons
    ''' accordingly; with no matching row every flag stays "Y".
    ''' </summary>
    Private Sub CleckPermission()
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
        Dim myExecute As String = ""
        Dim mFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The query is keyed by both the user code and this form's Name, so each form has its
            ' own permission row.
            myExecute = "Select * From Permission Where Usercode=" & AddSqlParam("Usercode", myUserCode) & " "
            myExecute &= "And Formname=" & AddSqlParam("Formname", mFormname)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' Only the first row returned is read.
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays enabled while either add or edit is allowed, because SaveData serves
                ' both.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, Up moves back with Shift+Tab, and function
    ''' keys mirror the toolstrip actions.
    ''' </summary>
    Private Sub Frm_reasoncode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 Then Call SaveData()
            If e.KeyCode = Keys.F3 Then Call DeleteData()
            If e.KeyCode = Keys.F4 Then Call ClearText()
            If e.KeyCode = Keys.F5 Then Call PrintData("P")
            If e.KeyCode = Keys.F6 Then Call PrintData("D")
            If e.KeyCode = Keys.F9 Then Me.Close()
            ' F12 switches the mode shown in the title, which changes whether the next save
            ' inserts or updates.
            If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
            ' Ctrl+L opens the language form unless myVersion is "SS"; myFormParameterStrA is set
            ' to this form's name before it opens.
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim FRM = New Frm_language
                    FRM.Location = New Point(129, 101)
                    FRM.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub Frm_reasoncode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled so it does not reach the focused control after
        ' KeyDown has already turned it into a Tab.
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        ' Insert or update is decided only by the mode in the title, which ShowReason switches to
        ' Edit when a code is found.
        If ChkMode(Me.Text) = "A" Then Call AddData() Else Call EditData()
    End Sub

    ''' <summary>
    ''' Inserts a new code after confirming it is non-blank, the user agrees, and no row with that
    ''' code exists; the check and the insert share one transaction.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        If Trim(TxtReasoncode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Each call replaces the shared connection and command; a myDatabasetype outside 0 to 2
        ' leaves the previous objects in place.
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
        Dim myExecute As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' ReadCommitted transaction spanning both the duplicate check and the insert,
            ' committed only after the insert succeeds.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myExecute = "Select * From  Reasoncode Where Reasoncode=" & AddSqlParam("Reasoncode", TxtReasoncode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' A code that already exists stops the insert with mDupMsg before anything is written.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            ' The same command object is reused, so the select's parameter must be removed before
            ' the insert adds its own, or it would be carried into the next statement.
            myCmd.Parameters.Clear()
            myExecute = "Insert Into Reasoncode (Reasoncode,Reasondes)"
            myExecute &= " Values (" & AddSqlParam("Reasoncode", TxtReasoncode.Text) & ","
            myExecute &= AddSqlParam("Reasondes", TxtReasondes.Text) & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            myConn.Close()
            ' Fields are cleared after a successful add only when the myClearText setting is "Y".
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' A failure during rollback is swallowed so the message already shown is the only one
            ' the user sees.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Updates the description for an existing code, using the same confirm, existence check, then
    ''' write sequence inside one transaction as AddData.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        If Trim(TxtReasoncode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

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
        Dim myExecute As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myExecute = "Select * From  Reasoncode Where Reasoncode=" & AddSqlParam("Reasoncode", TxtReasoncode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
            ' Reasondes is added before Reasoncode, matching the order of the placeholders in the
            ' SQL text, which matters for OleDb's positional "?" parameters.
            myExecute = "Update Reasoncode Set Reasondes=" & AddSqlParam("Reasondes", TxtReasondes.Text) & " "
            myExecute &= "Where Reasoncode=" & AddSqlParam("Reasoncode", TxtReasoncode.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            myConn.Close()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every path after the confirmation, including the not-found exit and errors,
            ' so the title always returns to Add mode after an edit attempt.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Resets to Add mode, empties both fields and puts focus back in the code box.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        TxtReasoncode.Text = ""
        TxtReasondes.Text = ""
        TxtReasoncode.Focus()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes the row for the entered code after confirmation, checking first that it exists, all
    ''' inside one transaction.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtReasoncode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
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
        Dim myExecute As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myExecute = "Select * From Reasoncode  Where Reasoncode=" & AddSqlParam("Reasoncode", TxtReasoncode.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
            myExecute = "Delete From Reasoncode "
            myExecute &= "Where Reasoncode=" & AddSqlParam("Reasoncode", TxtReasoncode.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            myConn.Close()
            ' Unlike add and edit, a successful delete always clears the form regardless of
            ' myClearText.
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the search dialog modally, then reads myFormParameterStrA and loads the record when it
    ''' is non-blank.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim FRM = New Frm_seekreason
        FRM.Location = New Point(129, 101)
        FRM.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowReason(myFormParameterStrA)
    End Sub

    Private Sub TxtReasoncode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtReasoncode.Leave
        ' Leaving the code box with any text looks the code up; if it is not found, the fields and
        ' mode are left as they are.
        If TxtReasoncode.Text.Length > 0 Then Call ShowReason(TxtReasoncode.Text)
    End Sub

    ''' <summary>
    ''' Reads one row by code without a transaction; when found it switches to Edit mode and fills
    ''' both text boxes, otherwise nothing on the form changes.
    ''' </summary>
    Private Sub ShowReason(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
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
        Dim myExecute As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myExecute = "Select * From Reasoncode Where Reasoncode=" & AddSqlParam("Reasoncode", SeekCode)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtReasoncode.Text = mySqldr.Item("Reasoncode")
                TxtReasondes.Text = mySqldr.Item("Reasondes")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

    ''' <summary>
    ''' "P" previews the Rep_Reasoncode report and any other value opens it in the designer; each is
    ''' gated by its own permission flag.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' Only the connection is created here, because the data adapter gets its own
        ' provider-specific command below.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim mySourcepath As String = myReportPath & "\Rep_Reasoncode.mrt"
        Dim myExecute As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myExecute = "Select * From Reasoncode Order By Reasoncode"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(myExecute, DirectCast(myConn, OleDb.OleDbConnection))
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(myExecute, DirectCast(myConn, SqlClient.SqlConnection))
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(myExecute, DirectCast(myConn, MySqlConnection))
            End Select
            Dim ds As New DataSet
            myAdapter.Fill(ds, "Reasoncode")
            ' The empty-table check applies only to preview, so the designer can still open when
            ' Reasoncode has no rows.
            If mChkprintdata = "P" Then
                If ds.Tables("Reasoncode").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(mySourcepath)
            ' The report is compiled before its Companyname and Printname variables are set and
            ' before the dataset is registered.
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName
            ' The dataset is registered with its table named "Reasoncode", as filled above,
            ' ordered by code.
            myReport.RegData(ds)
            If mChkprintdata = "P" Then
                myReport.Show()
            Else
                myReport.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' The wait cursor set at the start is restored on every path, including errors.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
