Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

''' <summary>
''' Sets, per user (Personcode) and form name, the six Permission flags that OpenPermission and every
''' form's CleckPermission read when the form opens. A form with no row allows everything.
''' </summary>
Public Class Frm_permission
    ''' <summary>
    ''' This form reads only its own add, edit and delete flags from its Permission row. They keep
    ''' the "Y" defaults when no row exists.
    ''' </summary>
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mFormtext As String = ""
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    ''' <summary>
    ''' This stays True until FillCombo has bound the user combo. Setting DataSource raises
    ''' SelectedIndexChanged, and ShowPermission ignores those events while this is set.
    ''' </summary>
    Private mLoading As Boolean = True

    ''' <summary>
    ''' The order is: language, caption base, this form's own permissions, then the combos. The
    ''' loading guard is cleared only after that. ClearText then blanks the form name, so the first
    ''' ShowPermission lists the first user's rows in Add mode with every box ticked.
    ''' </summary>
    Private Sub Frm_permission_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call FillCombo()
        mLoading = False
        Call ClearText()
        Call ShowPermission()
    End Sub

    Private Sub SetLanguage()
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not (System.IO.File.Exists(mFilename)) Then Exit Sub
        Using sr As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            Dim ln As String = sr.ReadLine()
            Do While Not (ln Is Nothing)
                ' Only labels, check boxes, tabs, the caption, toolstrip items and messages are
                ' translated for this form.
                Dim lnArr() As String = Split(ln, ",")
                Dim Objtype = Trim(lnArr(0))
                If Objtype = "LAB" Or Objtype = "CHB" Or Objtype = "TAB" Then ShowLangText(Me, TabControl, ToolTip, lnArr)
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
                If Trim(ln).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub

    ' OleDb (type 0) binds "?" by position, so parameters are added in the order of the SQL text.
    Private Function AddSqlParam(ByVal mParamName As String, ByVal mParamValue As Object) As String
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@" & mParamName
        myParam.Value = mParamValue
        myCmd.Parameters.Add(myParam)
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mParamName
    End Function

    ''' <summary>
    ''' This puts a new provider-specific connection and command into the shared myConn and myCmd
    ''' and opens the connection. Because myCmd is new, it starts with no parameters, so each
    ''' operation must call this before its first AddSqlParam.
    ''' </summary>
    Private Sub NewConnection()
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
        With myConn
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myStrConn
            .Open()
        End With
    End Sub

    ' Fills a DataTable from myCmd (the adapter of the current database type).
    Private Function FillTable(ByVal myExecute As String) As DataTable
        myCmd.CommandType = CommandType.Text
        myCmd.CommandText = myExecute
        myCmd.Connection = myConn
        Select Case myDatabasetype
            Case 0
                myAdapter = New OleDb.OleDbDataAdapter(DirectCast(myCmd, OleDb.OleDbCommand))
            Case 1
                myAdapter = New SqlClient.SqlDataAdapter(DirectCast(myCmd, SqlClient.SqlCommand))
            Case 2
                myAdapter = New MySqlDataAdapter(DirectCast(myCmd, MySqlCommand))
        End Select
        Dim dt As New DataTable
        ' The connection is already open from NewConnection, and the caller closes it afterwards.
        myAdapter.Fill(dt)
        Return dt
    End Function

    Private Sub CleckPermission()
        Try
            Call NewConnection()
            Dim myExecute As String = "Select * From Permission Where Usercode=" & AddSqlParam("Usercode", myUserCode) & " "
            myExecute &= "And Formname=" & AddSqlParam("Formname", Me.Name)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                ' Save is disabled only when both adding and editing are denied, since one button
                ' does either.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ' The users come from Personcode; the form names from the rows Permission already holds (any
    ' other name can be typed).
    Private Sub FillCombo()
        Try
            Call NewConnection()
            Dim dt As DataTable = FillTable("Select Personcode,Personname From Personcode Order By Personcode")
            ' The computed column shows, for example, "001 : X" for code 001 and name X.
            ' ValueMember keeps the bare Personcode, which every query uses.
            dt.Columns.Add("Showname", GetType(String), "Personcode + ' : ' + Personname")
            ComboUsercode.DisplayMember = "Showname"
            ComboUsercode.ValueMember = "Personcode"
            ' DataSource is set after DisplayMember and ValueMember, so the first binding already
            ' uses them. The SelectedIndexChanged it raises is ignored because mLoading is still
            ' True.
            ComboUsercode.DataSource = dt
            For Each dr As DataRow In FillTable("Select Distinct Formname From Permission Order By Formname").Rows
                ComboFormname.Items.Add(dr("Formname").ToString)
            Next
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_permission_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then Call SaveData()
        If e.KeyCode = Keys.F3 Then Call DeleteData()
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F9 Then Me.Close()
    End Sub

    ' Lists the user's rows in the grid and shows the flags of the chosen form: Edit mode when the
    ' row exists, else Add mode with every flag "Y" (what a missing row means). A save takes only the
    ' mode of the typed name (mModeOnly) and keeps the flags as ticked.
    Private Sub ShowPermission(Optional ByVal mModeOnly As Boolean = False)
        If mLoading Or ComboUsercode.SelectedValue Is Nothing Then Exit Sub
        Try
            Call NewConnection()
            Dim myExecute As String = "Select Formname,Canopen,Canadd,Canedit,Candelete,Canprint,Candesign From Permission "
            ' The grid lists all of the chosen user's rows, whatever form name is typed.
            myExecute &= "Where Usercode=" & AddSqlParam("Usercode", ComboUsercode.SelectedValue.ToString) & " Order By Formname"
            Dim dt As DataTable = FillTable(myExecute)
            ' The connection is closed as soon as the table is filled; the rest works on the
            ' in-memory rows.
            myConn.Close()
            GridControl.DataSource = dt
            ' The typed form name is matched in a DataTable.Select filter, with single quotes
            ' doubled so the filter stays valid. For example, a'b becomes 'a''b'.
            Dim dr() As DataRow = dt.Select("Formname='" & Replace(Trim(ComboFormname.Text), "'", "''") & "'")
            Me.Text = SetMode(mFormtext, If(dr.Length > 0, "Edit", "Add"))
            If mModeOnly Then Exit Sub
            ' Each box is ticked unless the stored value is "N" in any case. A missing row, "Y",
            ' an empty string or NULL (DBNull converts to an empty string) all tick it, so "n"
            ' unticks it.
            ChkCanopen.Checked = dr.Length = 0 OrElse dr(0)("Canopen").ToString.ToUpper <> "N"
            ChkCanadd.Checked = dr.Length = 0 OrElse dr(0)("Canadd").ToString.ToUpper <> "N"
            ChkCanedit.Checked = dr.Length = 0 OrElse dr(0)("Canedit").ToString.ToUpper <> "N"
            ChkCandelete.Checked = dr.Length = 0 OrElse dr(0)("Candelete").ToString.ToUpper <> "N"
            ChkCanprint.Checked = dr.Length = 0 OrElse dr(0)("Canprint").ToString.ToUpper <> "N"
            ChkCandesign.Checked = dr.Length = 0 OrElse dr(0)("Candesign").ToString.ToUpper <> "N"
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves a user change, a form-name pick and leaving the form-name box. Typing a
    ''' name and tabbing away therefore refreshes the mode and the boxes.
    ''' </summary>
    Private Sub ComboUsercode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboUsercode.SelectedIndexChanged, ComboFormname.SelectedIndexChanged, ComboFormname.Leave
        Call ShowPermission()
    End Sub

    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.Click
        ' A negative handle means no data row is focused, so such clicks are ignored.
        If GridView.FocusedRowHandle < 0 Then Exit Sub
        ComboFormname.Text = GridView.GetFocusedRowCellValue("Formname").ToString
        Call ShowPermission()
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        ' The mode is recomputed from the typed name against the database just before saving, so a
        ' stale caption cannot choose the wrong statement. The ticked boxes are kept.
        Call ShowPermission(True)
        Dim mAdd As Boolean = ChkMode(Me.Text) = "A"
        ' The specific right is checked only after the real mode is known. A user who may edit but
        ' not add cannot create a row by typing a new name.
        If mAdd And mCanadd = "N" Then Exit Sub
        If Not mAdd And mCanedit = "N" Then Exit Sub
        If ComboUsercode.SelectedValue Is Nothing Or Trim(ComboFormname.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(If(mAdd, mAddMsg, mEditMsg), "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim mUsercode As String = ComboUsercode.SelectedValue.ToString
        Dim mFormname As String = Trim(ComboFormname.Text)
        Dim myExecute As String = ""
        Try
            Call NewConnection()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myExecute = "Select * From Permission Where Usercode=" & AddSqlParam("Usercode", mUsercode) & " "
            myExecute &= "And Formname=" & AddSqlParam("Formname", mFormname)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' Adding when the row exists gives True = True, so the duplicate message is shown.
            ' Editing when no row exists gives False = False, so the not-found message is shown.
            ' Either way no commit happens.
            If mySqldr.HasRows = mAdd Then
                MessageBox.Show(If(mAdd, mDupMsg, mNotFoundMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
            ' The six flag placeholders are always built first, then Usercode and Formname. The
            ' INSERT column list and the UPDATE's SET-then-WHERE layout both follow that order, as
            ' OleDb's positional binding needs.
            Dim mFlags() As String = {AddSqlParam("Canopen", If(ChkCanopen.Checked, "Y", "N")), AddSqlParam("Canadd", If(ChkCanadd.Checked, "Y", "N")),
                AddSqlParam("Canedit", If(ChkCanedit.Checked, "Y", "N")), AddSqlParam("Candelete", If(ChkCandelete.Checked, "Y", "N")),
                AddSqlParam("Canprint", If(ChkCanprint.Checked, "Y", "N")), AddSqlParam("Candesign", If(ChkCandesign.Checked, "Y", "N"))}
            If mAdd Then
                myExecute = "Insert Into Permission (Canopen,Canadd,Canedit,Candelete,Canprint,Candesign,Usercode,Formname)"
                myExecute &= " Values (" & Join(mFlags, ",") & "," & AddSqlParam("Usercode", mUsercode) & "," & AddSqlParam("Formname", mFormname) & ")"
            Else
                myExecute = "Update Permission Set Canopen=" & mFlags(0) & ",Canadd=" & mFlags(1) & ",Canedit=" & mFlags(2)
                myExecute &= ",Candelete=" & mFlags(3) & ",Canprint=" & mFlags(4) & ",Candesign=" & mFlags(5)
                myExecute &= " Where Usercode=" & AddSqlParam("Usercode", mUsercode) & " And Formname=" & AddSqlParam("Formname", mFormname)
            End If
            ' The command still carries the connection and transaction set for the SELECT; only
            ' the text changes.
            With myCmd
                .CommandText = myExecute
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            myConn.Close()
            ' A newly saved form name is added to the list, so it can be picked later without
            ' reloading the form.
            If Not ComboFormname.Items.Contains(mFormname) Then ComboFormname.Items.Add(mFormname)
            ' The grid and boxes are re-read from the database after the commit.
            Call ShowPermission()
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

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Ticking every box matches what a missing row means. The selected user is kept, so ClearText
    ''' starts a new form name for the same person.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        ComboFormname.Text = ""
        For Each c As CheckBox In {ChkCanopen, ChkCanadd, ChkCanedit, ChkCandelete, ChkCanprint, ChkCandesign}
            c.Checked = True
        Next
        ComboFormname.Focus()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

    ' Deleting the row gives the user everything on that form again.
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        If ComboUsercode.SelectedValue Is Nothing Or Trim(ComboFormname.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' The delete is a single statement with no transaction. Zero affected rows shows the
        ' not-found message, but the form is still cleared and the grid refreshed for the selected
        ' user.
        Try
            Call NewConnection()
            Dim myExecute As String = "Delete From Permission Where Usercode=" & AddSqlParam("Usercode", ComboUsercode.SelectedValue.ToString) & " "
            myExecute &= "And Formname=" & AddSqlParam("Formname", Trim(ComboFormname.Text))
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myExecute
                .Connection = myConn
                If .ExecuteNonQuery() = 0 Then MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End With
            myConn.Close()
            Call ClearText()
            Call ShowPermission()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
