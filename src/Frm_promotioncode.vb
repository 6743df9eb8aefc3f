Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class Frm_promotioncode
    ''' <summary>
    ''' Rights read from Permission in CleckPermission. Because they start at "Y" and are only
    ''' tested against "N", a user with no row for this form can do everything.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mFormtext As String = ""
    ''' <summary>
    ''' Default prompts. SetLanguage swaps in the text from matching MSG lines, and each Catch puts
    ''' mErrorMsg before the exception's message.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' SetLanguage runs before mFormtext is stored, so the translated caption becomes the base for
    ''' the "Add" and "Edit" captions. Rights are loaded before ClearText sets add mode.
    ''' </summary>
    Private Sub Frm_promotioncode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub

    Private Sub SetLanguage()
        ' The language file sits in the Language folder under the startup path and is named after
        ' the form's Name. If it is absent, nothing is changed.
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not (System.IO.File.Exists(mFilename)) Then Exit Sub
        Using sr As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            Dim ln As String = sr.ReadLine()
            Do While Not (ln Is Nothing)
                ' The first comma-separated field routes the line to a helper by control type. On
                ' MSG lines, the second field names the message to replace.
                Dim lnArr() As String = Split(ln, ",")
                Dim Objtype = Trim(lnArr(0))
                If Objtype = "LAB" Or Objtype = "BTN" Or Objtype = "CHB" Or Objtype = "TOT" Or Objtype = "GRB" Or Objtype = "TAB" Then ShowLangText(Me, TabControl, ToolTip, lnArr)
                If Objtype = "RBT" Then ShowLangRadio(Me, TabControl, lnArr)
                If Objtype = "CMB" Then ShowLangCombo(Me, TabControl, lnArr)
                If Objtype = "FRM" Then ShowLangForm(Me, lnArr)
                If Objtype = "TST" Or Objtype = "TSP" Then ShowLangToolStrip(Me, lnArr)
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
                ' A blank line ends reading just as end of file does, since Trim(Nothing) returns
                ' an empty string.
                If Trim(ln).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub

    ' OleDb (type 0) binds "?" by position, so parameters are added in the order of the SQL text.
    Private Function AddSqlParam(ByVal mParamName As String, ByVal mParamValue As Object) As String
        ' Each call appends to myCmd's parameter list, which is why the two-command methods below
        ' clear it between the check and the write.
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@" & mParamName
        myParam.Value = mParamValue
        myCmd.Parameters.Add(myParam)
        ' AddSqlParam("Promotiondes", "x") yields "?" for OleDb and "@Promotiondes" for SqlClient
        ' and MySql, with the parameter named "@Promotiondes" either way.
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mParamName
    End Function

    Private Sub CleckPermission()
        ' A fresh provider-specific connection and command are placed in the shared myConn and
        ' myCmd: OleDb for 0, SqlClient for 1, MySql for 2.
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
            ' The Permission row is matched on the current myUserCode and the form's Name, not its
            ' caption.
            myExecute = "Select * From Permission Where Usercode=" & AddSqlParam("Usercode", myUserCode) & " "
            myExecute &= "And Formname=" & AddSqlParam("Formname", Me.Name)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' Values are read from the first returned row and upper-cased, so "n" also denies.
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                ' The single Save button covers both insert and update, so it is disabled only if
                ' both rights are "N". DeleteData and the save methods test the flags again for
                ' the function keys.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_promotioncode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Arrow and Enter keys become Tab or Shift+Tab so focus steps through the fields.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        Else
            ' Function keys repeat the toolbar actions. F12 sets the caption to what SwitchMode
            ' returns, which flips the mode ChkMode later reads.
            If e.KeyCode = Keys.F2 Then Call SaveData()
            If e.KeyCode = Keys.F3 Then Call DeleteData()
            If e.KeyCode = Keys.F4 Then Call ClearText()
            If e.KeyCode = Keys.F9 Then Me.Close()
            If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    ' Frm_language learns which form to edit from myFormParameterStrA. The
                    ' shortcut is ignored when myVersion is "SS".
                    myFormParameterStrA = Me.Name
                    Dim FRM = New Frm_language
                    FRM.Location = New Point(129, 101)
                    FRM.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub Frm_promotioncode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks Enter as handled so it is not processed again as a character after KeyDown has
        ' sent a Tab.
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        ' "A" in the caption means insert; anything else goes to update. ShowPromotioncode sets
        ' "Edit" after a successful lookup, so saving then updates that row.
        If ChkMode(Me.Text) = "A" Then Call AddData() Else Call EditData()
    End Sub

    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        ' The code must hold something besides spaces. The description may be empty.
        If Trim(TxtPromotioncode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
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
            ' The duplicate check and the insert share one ReadCommitted transaction, and each
            ' command is attached to it.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myExecute = "Select * From Promotioncode Where Promotioncode=" & AddSqlParam("Promotioncode", TxtPromotioncode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' An existing code stops the insert with the duplicate message. Finally still runs,
            ' and nothing is committed.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' Closing the reader frees the connection for the next command, and clearing drops the
            ' Select's parameter so the insert gets exactly two.
            mySqldr.Close()
            myCmd.Parameters.Clear()
            myExecute = "Insert Into Promotioncode (Promotioncode,Promotiondes)"
            ' On OleDb this becomes "Values (?,?)" bound to code then description; elsewhere
            ' "Values (@Promotioncode,@Promotiondes)".
            myExecute &= " Values (" & AddSqlParam("Promotioncode", TxtPromotioncode.Text) & "," & AddSqlParam("Promotiondes", TxtPromotiondes.Text) & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            myConn.Close()
            ' Whether the boxes empty after saving depends on the shared myClearText being "Y".
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' Rollback is attempted in a nested Try since the error may have occurred before
                ' this transaction began. A failing rollback is silently ignored.
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Closes the connection on every path out of the Try, even ones that already closed
            ' it.
            myConn.Close()
        End Try
    End Sub

    Private Sub EditData()
        ' Needs update rights, a non-blank code and the user's confirmation before touching the
        ' database.
        If mCanedit = "N" Then Exit Sub
        If Trim(TxtPromotioncode.Text).Length = 0 Then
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
            myExecute = "Select * From Promotioncode Where Promotioncode=" & AddSqlParam("Promotioncode", TxtPromotioncode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' Updating needs an existing row. A missing code gets the not-found message and no
            ' write.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
            ' Description first, code second, matching the placeholder order, so OleDb binds them
            ' correctly. The code is the key and is not altered.
            myExecute = "Update Promotioncode Set Promotiondes=" & AddSqlParam("Promotiondes", TxtPromotiondes.Text) & " "
            myExecute &= "Where Promotioncode=" & AddSqlParam("Promotioncode", TxtPromotioncode.Text)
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
            ' Any run that got into the Try leaves the form in add mode, whether the update
            ' succeeded, failed or found nothing.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()
        ' Restores the add-mode caption from mFormtext, blanks both boxes and puts the cursor in
        ' the code box.
        Me.Text = SetMode(mFormtext, "Add")
        TxtPromotioncode.Text = ""
        TxtPromotiondes.Text = ""
        TxtPromotioncode.Focus()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

    Private Sub DeleteData()
        ' Runs the same guards and existence check as EditData, inside a transaction, before
        ' deleting.
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtPromotioncode.Text).Length = 0 Then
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
            myExecute = "Select * From Promotioncode Where Promotioncode=" & AddSqlParam("Promotioncode", TxtPromotioncode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' Nothing is deleted when the code is not found.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
            myExecute = "Delete From Promotioncode Where Promotioncode=" & AddSqlParam("Promotioncode", TxtPromotioncode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            myConn.Close()
            ' Always empties the form after a successful delete, independent of myClearText.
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

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim FRM = New Frm_seekpromotioncode
        FRM.Location = New Point(129, 101)
        ' After the seek dialog closes, a non-blank myFormParameterStrA is taken as the picked
        ' code and loaded. A blank one leaves the form unchanged.
        FRM.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowPromotioncode(myFormParameterStrA)
    End Sub

    Private Sub TxtPromotioncode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPromotioncode.Leave
        ' Any non-empty text, spaces included, is looked up when focus leaves the code box.
        If TxtPromotioncode.Text.Length > 0 Then Call ShowPromotioncode(TxtPromotioncode.Text)
    End Sub

    Private Sub ShowPromotioncode(ByVal SeekCode As String)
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
            ' Read-only lookup, so it runs without a transaction.
            myExecute = "Select * From Promotioncode Where Promotioncode=" & AddSqlParam("Promotioncode", SeekCode)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' A hit switches to edit mode and copies code and description from the first row. A
            ' miss leaves the boxes and the mode unchanged.
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtPromotioncode.Text = mySqldr.Item("Promotioncode")
                TxtPromotiondes.Text = mySqldr.Item("Promotiondes")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
