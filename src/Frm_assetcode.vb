' Maintains one table of asset codes and descriptions: look up, add, edit and delete a code, and
' print or design a report listing all codes. The current mode lives in the form's title;
' ClearText and ShowAsset set it through SetMode, and SaveData reads it back through ChkMode to
' choose between AddData and EditData. Every database routine rebuilds the shared myConn and myCmd
' for the provider picked by myModule.myDatabasetype, then opens myStrConn. Writes run a lookup
' and the change in one ReadCommitted transaction. Load must run SetLanguage and CleckPermission
' before ClearText, since ClearText uses the captured title.
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Print

Public Class Frm_assetcode
    ''' <summary>
    ''' Permission flags start at "Y", so every action stays allowed unless a Permission row sets a
    ''' flag to "N". Any value other than "N", after upper-casing, also allows the action.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""

    ''' <summary>
    ''' Default message texts, shown in MessageBox calls. SetLanguage replaces them from MSG lines
    ''' in the form's language file. mErrorMsg is always followed by the exception text.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' The title is captured only after SetLanguage, so mFormtext holds the translated title that
    ''' SetMode later builds on. ClearText runs last because it needs both mFormtext and the
    ''' permission state.
    ''' </summary>
    Private Sub Frm_assetcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call myModule.CreateLanguageFileNoGrid(Me, TabControl)

        Call SetLanguage()
        mFormtext = Me.Text

        Call CleckPermission()

        Call ClearText()
    End Sub

    Private Function ParameterMark(ByVal mName As String) As String
        If myModule.myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function

    ''' <summary>
    ''' Adds a parameter through the provider-neutral CreateParameter, always named "@" &amp; mName.
    ''' Under OleDb the "?" marks bind by position, not by name. So the call order must match the
    ''' placeholder order: EditData adds Assetdes before Assetcode because its UPDATE names Assetdes
    ''' first.
    ''' </summary>
    Private Sub AddParameter(ByVal mName As String, ByVal mValue As Object)
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@" & mName
        myParam.Value = mValue
        myCmd.Parameters.Add(myParam)
    End Sub

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns next to the executable, one comma-separated entry per
    ''' line. The first field is a key that picks the myModule routine to apply. If the file is
    ''' absent, the built-in texts stay.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mFilename, mBuffer, mkey, myArr() As String

        mFilename = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        If Not System.IO.File.Exists(mFilename) Then
            Exit Sub
        End If

        Using mySR As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            mBuffer = mySR.ReadLine()
            Do Until mBuffer Is Nothing
                myArr = Split(mBuffer, ",")
                mkey = Trim(myArr(0))

                ' Control-text keys (labels, buttons, check boxes, tooltips, group boxes, tabs)
                ' all go to ShowLangText, with the full split line.
                If mkey = "LAB" Or mkey = "BTN" Or mkey = "CHB" Or mkey = "TOT" Or mkey = "GRB" Or mkey = "TAB" Then
                    Call myModule.ShowLangText(Me, TabControl, ToolTip, myArr)
                End If

                If mkey = "RBT" Then
                    Call myModule.ShowLangRadio(Me, TabControl, myArr)
                End If

                If mkey = "CMB" Then
                    Call myModule.ShowLangCombo(Me, TabControl, myArr)
                End If

                If mkey = "FRM" Then
                    Call myModule.ShowLangForm(Me, myArr)
                End If

                If mkey = "TST" Or mkey = "TSP" Then
                    Call myModule.ShowLangToolStrip(Me, myArr)
                End If

                ' For MSG lines the second field names which message variable to replace. For
                ' example "MSG,DUP,..." overwrites mDupMsg with whatever ShowLangMSG returns for
                ' that line.
                If mkey = "MSG" Then
                    If myArr(1) = "ADD" Then
                        mAddMsg = myModule.ShowLangMSG(myArr(1), myArr)
                    End If

                    If myArr(1) = "EDT" Then
                        mEditMsg = myModule.ShowLangMSG(myArr(1), myArr)
                    End If

                    If myArr(1) = "DEL" Then
                        mDeleteMsg = myModule.ShowLangMSG(myArr(1), myArr)
                    End If

                    If myArr(1) = "WAN" Then
                        mWarningMsg = myModule.ShowLangMSG(myArr(1), myArr)
                    End If

                    If myArr(1) = "DUP" Then
                        mDupMsg = myModule.ShowLangMSG(myArr(1), myArr)
                    End If

                    If myArr(1) = "NFD" Then
                        mNotFoundMsg = myModule.ShowLangMSG(myArr(1), myArr)
                    End If

                    If myArr(1) = "ERR" Then
                        mErrorMsg = myModule.ShowLangMSG(myArr(1), myArr)
                    End If
                End If

                mBuffer = mySR.ReadLine()
                ' Reading stops at the first blank line as well as at end of file. Trim of Nothing
                ' gives an empty string, so the end-of-file case exits here too.
                If Trim(mBuffer).Length = 0 Then Exit Do
            Loop
            mySR.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Builds a connection and command for the active provider, then reads this user's row for this
    ''' form from Permission. The lookup is keyed by myUserCode and Me.Name.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myModule.myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand

            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand

            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select


        Dim mySQL As String = ""
        Dim myFormname As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySQL = "Select * From Permission Where Usercode=" & ParameterMark("Usercode") & " "
            mySQL = mySQL & "And Formname=" & ParameterMark("Formname")

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.Clear()
                Call AddParameter("Usercode", myUserCode)
                Call AddParameter("Formname", myFormname)

                mySqldr = .ExecuteReader

            End With

            mySqldr.Read()

            ' With no matching row the "Y" defaults stay and every toolbar button remains enabled.
            ' Save is disabled only when both add and edit are denied, because it serves both.
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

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
    ''' Enter and Down move focus forward by sending Tab. Up sends Shift+Tab ("+" is Shift in
    ''' SendKeys). The function keys mirror the toolbar: F2 save, F3 delete, F4 clear, F5 print, F6
    ''' design, F9 close.
    ''' </summary>
    Private Sub Frm_assetcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            Call SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            Call SendKeys.SendWait("+{Tab}")
        End If

        If e.KeyCode = Keys.F2 Then Call SaveData()
        If e.KeyCode = Keys.F3 Then Call DeleteData()
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData("P")
        If e.KeyCode = Keys.F6 Then Call PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        ' F12 replaces the title with SwitchMode's result. Since SaveData reads the mode back from
        ' the title, this flips the next save between add and edit.
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)

        ' Ctrl+L opens the language editor unless myVersion is "SS". The form name is handed over
        ' through the shared myFormParameterStrA.
        If e.Control = True And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name

                Dim myFm As New Frm_language
                myFm.Location = New Point(129, 101)
                myFm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_assetcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the carriage return as handled, so the Enter that KeyDown turned into a Tab is not
        ' also delivered as a character.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Resets the title to Add mode and empties both fields. As a result, the next F2 or Save
    ''' inserts unless a lookup switches back to Edit.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        TxtAssetcode.Text = ""
        TxtAssetdes.Text = ""

        TxtAssetcode.Focus()
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    ''' <summary>
    ''' Returns at once when both add and edit are denied. Otherwise the mode letter decoded from
    ''' the title decides the action: "A" inserts, anything else updates.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If

        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-blank code and a Yes confirmation before touching the database. Trim is used
    ''' only for this test; the untrimmed text is what gets stored.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub

        If Trim(TxtAssetcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        Select Case myModule.myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand

            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand

            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySQL As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

                ' The duplicate check and the insert share this transaction, so both run on the
                ' same connection and commit together.
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
            End With

            mySQL = " Select * From  Assetcode Where Assetcode=" & ParameterMark("Assetcode") & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                Call AddParameter("Assetcode", TxtAssetcode.Text)

                ' The code is read back first. If it already exists, the duplicate warning is
                ' shown and nothing is written.
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                ' Exit Sub inside Try still runs Finally, so the connection is closed again there.
                ' No insert has been issued, so nothing needs rolling back.
                Exit Sub
            End If

            ' The reader must be closed before the same connection runs another command. Providers
            ' such as SqlClient refuse a second command while a reader is open.
            mySqldr.Close()

            mySQL = "Insert Into Assetcode (Assetcode,Assetdes) "
            mySQL = mySQL & "Values (" & ParameterMark("Assetcode") & ","
            mySQL = mySQL & ParameterMark("Assetdes") & ")"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                Call AddParameter("Assetcode", TxtAssetcode.Text)
                Call AddParameter("Assetdes", TxtAssetdes.Text)

                .ExecuteNonQuery()
            End With

            myTr.Commit()
            myConn.Close()

            ' Whether the fields clear after a successful insert is governed by the shared
            ' myClearText setting. Unless it is "Y", the entered values stay on screen.
            If myClearText = "Y" Then Call ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback is wrapped on its own because it can fail too, for example when Open threw
            ' before any transaction began. That failure is dropped so only the first error is
            ' reported.
            Try
                myTr.Rollback()
            Catch : End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors AddData, but the code must already exist. Only Assetdes is updated, with Assetcode
    ''' as the key, so a code itself cannot be changed here.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub

        If Trim(TxtAssetcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        Select Case myModule.myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand

            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand

            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySQL As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
            End With

            mySQL = "Select * From  Assetcode Where Assetcode=" & ParameterMark("Assetcode") & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                Call AddParameter("Assetcode", TxtAssetcode.Text)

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

            mySQL = " Update Assetcode Set Assetdes=" & ParameterMark("Assetdes") & " "
            mySQL = mySQL & " Where Assetcode=" & ParameterMark("Assetcode") & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                Call AddParameter("Assetdes", TxtAssetdes.Text)
                Call AddParameter("Assetcode", TxtAssetcode.Text)

                ' Parameter order here matters under OleDb. Assetdes fills the first "?" in SET
                ' and Assetcode fills the second "?" in WHERE.
                .ExecuteNonQuery()
            End With

            myTr.Commit()
            myConn.Close()

            If myClearText = "Y" Then Call ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch : End Try
        Finally
            ' Finally puts the title back in Add mode after any attempt that reached the database:
            ' success, not-found or error. A confirmation declined earlier leaves the mode
            ' unchanged.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes the row for the entered code after confirmation, again checking inside the
    ''' transaction that it exists. Unlike add and edit, a successful delete always clears the form,
    ''' whatever myClearText says.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub

        If Trim(TxtAssetcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        Select Case myModule.myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand

            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand

            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySQL As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
            End With

            mySQL = "Select * From  Assetcode Where Assetcode=" & ParameterMark("Assetcode") & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                Call AddParameter("Assetcode", TxtAssetcode.Text)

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

            mySQL = "Delete From Assetcode "
            mySQL = mySQL & "Where Assetcode=" & ParameterMark("Assetcode") & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                Call AddParameter("Assetcode", TxtAssetcode.Text)

                .ExecuteNonQuery()
            End With

            myTr.Commit()
            myConn.Close()

            Call ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch : End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaving the code box triggers a lookup. If the code exists, its description is loaded and
    ''' the form switches to Edit mode.
    ''' </summary>
    Private Sub TxtAssetcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAssetcode.Leave
        If TxtAssetcode.Text.Length > 0 Then
            Call ShowAsset(TxtAssetcode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Opens the search dialog modally, then reads its choice from the shared myFormParameterStrA.
    ''' A non-blank value is loaded as if typed into the code box.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim myFm As New Frm_seekassetcode
        myFm.Location = New Point(129, 101)
        myFm.ShowDialog(Me)

        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowAsset(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Looks up a single code without a transaction, since it only reads. A hit sets Edit mode and
    ''' fills both fields from the row. A miss changes nothing, so a new code typed in Add mode
    ''' stays ready to insert.
    ''' </summary>
    Private Sub ShowAsset(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub

        Select Case myModule.myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand

            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand

            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySQL As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySQL = "Select * From Assetcode Where Assetcode=" & ParameterMark("Assetcode") & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.Clear()
                Call AddParameter("Assetcode", SeekCode)

                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtAssetcode.Text = mySqldr.Item("Assetcode")
                TxtAssetdes.Text = mySqldr.Item("Assetdes")
            End If

            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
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
    ''' "P" previews the report and needs print permission. Any other value opens the designer and
    ''' needs design permission.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        ' Only a connection is created here; the select command comes from a provider-specific
        ' data adapter further down.
        Select Case myModule.myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection

            Case 1
                myConn = New System.Data.SqlClient.SqlConnection

            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim myReport As New StiReport
        Dim myfile As String = myReportPath & "\Rep_assetcode.mrt"

        Dim mySQL As String = ""
        Dim mydataset As DataSet

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySQL = "Select * From Assetcode Order By Assetcode"

            Select Case myModule.myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
            End Select

            mydataset = New DataSet
            ' Fill names the resulting table "Assetcode"; RegData below hands the dataset, with
            ' that table name, to the report.
            myAdapter.Fill(mydataset, "Assetcode")

            ' An empty table blocks only the preview. The designer still opens with no rows, so
            ' the layout can be edited before any codes exist.
            If mChkprintdata = "P" Then
                If mydataset.Tables("Assetcode").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            ' The template is loaded from myReportPath and compiled before its variables are set.
            ' Companyname and Printname are filled from the shared company and user names.
            With myReport
                .ScriptLanguage = StiReportLanguageType.VB
                .Load(myfile)
                .Compile()

                .Item("Companyname") = myCompanyName
                .Item("Printname") = myUserName

                .RegData(mydataset)
                If mChkprintdata = "P" Then
                    .Show()
                Else
                    .Design()
                End If
            End With

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' The wait cursor is reset here so it returns to normal on success, on the empty-table
            ' exit and on error alike.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
End Class
