Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

' The early pay-off discount rates: one Reduce row per instalment number (Item), with the
' percentages of the remaining interest (Interres) and tax (Vat) that CalcReduceclose takes off.
Public Class Frm_reduce
    ''' <summary>
    ''' Permission flags default to "Y", so every action stays allowed when no Permission row exists
    ''' for this user and form. Only an "N" read by CleckPermission blocks an action.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mFormtext As String = ""
    ''' <summary>
    ''' These are the default message texts. SetLanguage replaces each one from the MSG lines of the
    ''' language file. mErrorMsg is always followed by the exception text in the Catch blocks.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Order matters here. The language file is applied before the caption is stored, permissions
    ''' are read before anything is listed, and ClearText runs last because it fills the grid and
    ''' sets Add mode.
    ''' </summary>
    Private Sub Frm_reduce_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        ' The caption is captured after SetLanguage, so the translated caption becomes the base
        ' that SetMode decorates with "Add" or "Edit".
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub

    Private Sub SetLanguage()
        ' Each form reads its own file, named after the form, from the Language folder under the
        ' startup path. A missing file leaves the designer texts in place.
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not (System.IO.File.Exists(mFilename)) Then Exit Sub
        Using sr As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            Dim ln As String = sr.ReadLine()
            Do While Not (ln Is Nothing)
                ' Each line is comma-separated. Its first field is a type tag that picks the
                ' helper applying the rest of the line. A tag that none of the checks match is
                ' ignored.
                Dim lnArr() As String = Split(ln, ",")
                Dim Objtype = Trim(lnArr(0))
                If Objtype = "LAB" Or Objtype = "BTN" Or Objtype = "CHB" Or Objtype = "TOT" Or Objtype = "GRB" Or Objtype = "TAB" Then ShowLangText(Me, TabControl, ToolTip, lnArr)
                If Objtype = "FRM" Then ShowLangForm(Me, lnArr)
                If Objtype = "TST" Or Objtype = "TSP" Then ShowLangToolStrip(Me, lnArr)
                If Objtype = "GRD" Then ShowLangGrid(Me, GridView, lnArr)
                ' For MSG lines, the second field chooses which message variable receives the text
                ' built by ShowLangMSG. Unknown keys change nothing.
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
                ' Reading stops at end of file, or at the first blank line, because Trim turns
                ' Nothing into an empty string. Any lines after a blank line are never applied.
                If Trim(ln).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub

    ' OleDb (type 0) binds "?" by position, so parameters are added in the order of the SQL text.
    Private Function AddSqlParam(ByVal mParamName As String, ByVal mParamValue As Object) As String
        ' The parameter is created from the shared myCmd, so OpenConn must run first, since each
        ' call to it replaces myCmd. The name is "@" plus mParamName.
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@" & mParamName
        myParam.Value = mParamValue
        myCmd.Parameters.Add(myParam)
        ' For SQL Server and MySQL the returned name is what appears in the SQL text. It must
        ' match the name given to the parameter above.
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mParamName
    End Function

    ''' <summary>
    ''' Each database action opens its own new connection and command of the configured type (0
    ''' OleDb, 1 SQL Server, 2 MySQL), and closes them when done.
    ''' </summary>
    Private Sub OpenConn()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        ' myTr is reset so that a statement run without a transaction is not tied to a transaction
        ' left over from an earlier, already closed connection.
        myTr = Nothing
        myConn.ConnectionString = myStrConn
        myConn.Open()
    End Sub

    ' Runs mSql with the parameters AddSqlParam gave it: a reader into mySqldr, or a statement.
    Private Sub RunSql(ByVal mSql As String, Optional ByVal mRead As Boolean = False)
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = myConn
            .Transaction = myTr
            ' A reader is left open in mySqldr. The caller must close it before running another
            ' command on the same connection, as WriteData does before its Insert or Update.
            If mRead Then mySqldr = .ExecuteReader Else .ExecuteNonQuery()
            ' Parameters are cleared after each execution, so the next statement's AddSqlParam
            ' calls start from an empty list.
            .Parameters.Clear()
        End With
    End Sub

    ''' <summary>
    ''' The log entry is keyed by the instalment number and an event code ("A", "E" or "D"). It
    ''' receives the open connection, command and transaction, so the log row is committed or rolled
    ''' back together with the data change.
    ''' </summary>
    Private Sub SaveLog(ByVal mEvent As String)
        Select Case myDatabasetype
            Case 0
                SaveLogAccess(Me.Text, Me.Name, CStr(CInt(TxtItem.Value)), mEvent, "", myConn, myCmd, myTr)
            Case 1
                SaveLogSQLServer(Me.Text, Me.Name, CStr(CInt(TxtItem.Value)), mEvent, "", myConn, myCmd, myTr)
            Case 2
                SaveLogMySQL(Me.Text, Me.Name, CStr(CInt(TxtItem.Value)), mEvent, "", myConn, myCmd, myTr)
        End Select
    End Sub

    ''' <summary>
    ''' Reads this user's row for this form. Save is disabled only when both add and edit are "N",
    ''' because Save can do either.
    ''' </summary>
    Private Sub CleckPermission()
        Try
            OpenConn()
            RunSql("Select * From Permission Where Usercode=" & AddSqlParam("Usercode", myUserCode) & " And Formname=" & AddSqlParam("Formname", Me.Name), True)
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' On failure the flags keep their "Y" defaults.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward, and Up moves it back, by sending Tab or Shift+Tab. The
    ''' function keys mirror the toolbar: F2 save, F3 delete, F4 clear, F9 close, F12 switch mode.
    ''' Ctrl+L opens the language editor for this form, passing the form name through
    ''' myFormParameterStrA, except when myVersion is "SS".
    ''' </summary>
    Private Sub Frm_reduce_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
            If e.KeyCode = Keys.F9 Then Me.Close()
            If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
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

    Private Sub Frm_reduce_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is swallowed here so that the Enter KeyDown already turned into a Tab is not
        ' handled a second time by the focused control.
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub SaveData()
        ' Whether Save adds or edits comes from the mode shown in the caption. ShowReduce puts the
        ' form in Edit mode when a row is loaded, and ClearText puts it back in Add mode.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Me.Text) = "A" Then Call AddData() Else Call EditData()
    End Sub

    ' mMode "A" inserts a new instalment number, "E" rewrites the rates of one that exists.
    Private Sub WriteData(ByVal mMode As String)
        ' An instalment number of 0 or less is rejected; 0 is the value ClearText leaves in the
        ' box.
        If TxtItem.Value <= 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(If(mMode = "A", mAddMsg, mEditMsg), "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            OpenConn()
            ' The existence check, the write and the log entry all run in one transaction, so they
            ' are committed together or not at all.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            RunSql("Select * From Reduce Where Item=" & AddSqlParam("Item", CInt(TxtItem.Value)), True)
            mySqldr.Read()
            ' One test serves both modes. Add stops when the row already exists, and edit stops
            ' when it does not. Example: mode "A" with item 3 already stored gives HasRows True =
            ' True, so the duplicate message is shown.
            If mySqldr.HasRows = (mMode = "A") Then
                MessageBox.Show(If(mMode = "A", mDupMsg, mNotFoundMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' This early exit closes the connection without committing, so the open
                ' transaction is discarded. The Finally block still runs.
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before the Insert or Update runs on the same connection.
            mySqldr.Close()
            If mMode = "A" Then
                RunSql("Insert Into Reduce (Item,Interres,Vat) Values (" & AddSqlParam("Item", CInt(TxtItem.Value)) & "," & _
                       AddSqlParam("Interres", TxtInterres.Value) & "," & AddSqlParam("Vat", TxtVat.Value) & ")")
            Else
                RunSql("Update Reduce Set Interres=" & AddSqlParam("Interres", TxtInterres.Value) & ",Vat=" & AddSqlParam("Vat", TxtVat.Value) & _
                       " Where Item=" & AddSqlParam("Item", CInt(TxtItem.Value)))
            End If
            SaveLog(If(mMode = "A", "A", "E"))
            myTr.Commit()
            myConn.Close()
            ' When myClearText is "Y" the form is reset. Otherwise the values stay in the boxes
            ' and only the grid is refreshed.
            If myClearText = "Y" Then ClearText() Else ListReduce()
        Catch ex As Exception
            ' Rollback has its own Try because myTr can be Nothing or already finished, for
            ' example when opening the connection failed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' After any edit attempt, whether saved, not found or failed, the caption returns to
            ' Add mode. The next Save therefore adds, unless a row is loaded again.
            If mMode = "E" Then Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Checked again here because F2 reaches SaveData even when the toolbar button is disabled.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        WriteData("A")
    End Sub

    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        WriteData("E")
    End Sub

    Private Sub DeleteData()
        ' F3 reaches this method even when the toolbar button is disabled, so the permission is
        ' checked here too.
        If mCandelete = "N" Then Exit Sub
        If TxtItem.Value <= 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            OpenConn()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The row is looked up inside the transaction, so a number that does not exist gives
            ' the not-found message instead of a delete that removes nothing.
            RunSql("Select * From Reduce Where Item=" & AddSqlParam("Item", CInt(TxtItem.Value)), True)
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            RunSql("Delete From Reduce Where Item=" & AddSqlParam("Item", CInt(TxtItem.Value)))
            SaveLog("D")
            myTr.Commit()
            myConn.Close()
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

    Private Sub ClearText()
        ' Resets the form to Add mode with zero values, reloads the grid and puts focus on the
        ' instalment number.
        Me.Text = SetMode(mFormtext, "Add")
        TxtItem.Value = 0
        TxtInterres.Value = 0
        TxtVat.Value = 0
        ListReduce()
        TxtItem.Focus()
    End Sub

    ' The grid lists every rate, so that a row can be picked for editing.
    Private Sub ListReduce()
        Try
            OpenConn()
            Dim mDs As New DataSet
            Select Case myDatabasetype
                ' Each adapter is built on the connection cast to its own provider type, so myConn
                ' must have been created by OpenConn for the same myDatabasetype.
                Case 0 : myAdapter = New OleDbDataAdapter("Select * From Reduce Order By Item", CType(myConn, OleDbConnection))
                Case 1 : myAdapter = New SqlDataAdapter("Select * From Reduce Order By Item", CType(myConn, SqlConnection))
                Case 2 : myAdapter = New MySqlDataAdapter("Select * From Reduce Order By Item", CType(myConn, MySqlConnection))
            End Select
            myAdapter.Fill(mDs, "Reduce")
            ' The grid is bound to a fresh table on every call.
            GridControl.DataSource = mDs.Tables("Reduce")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub TxtItem_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItem.Leave
        ' Leaving the box with a positive number loads that row if it exists. An unknown number
        ' leaves the typed values as they are and the form in Add mode.
        If TxtItem.Value > 0 Then Call ShowReduce(CInt(TxtItem.Value))
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' Loads the focused row by its Item value. The RowCount check avoids reading a cell from
        ' an empty grid.
        If GridView.RowCount > 0 Then Call ShowReduce(GridView.GetFocusedRowCellValue("Item"))
    End Sub

    Private Sub ShowReduce(ByVal SeekItem As Integer)
        Try
            OpenConn()
            RunSql("Select * From Reduce Where Item=" & AddSqlParam("Item", SeekItem), True)
            mySqldr.Read()
            ' Only a found row switches the form to Edit mode and fills the boxes. Otherwise
            ' nothing on the form changes.
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtItem.Value = mySqldr.Item("Item")
                TxtInterres.Value = mySqldr.Item("Interres")
                TxtVat.Value = mySqldr.Item("Vat")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
End Class
