Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

''' <summary>
''' Appointments with a customer about a contract (table Appoint), coded by Appointcode. A new
''' appointment with no document number gets the next Appointdocref/Appointdocrun number of Docno.
''' The grid lists the appointments of the contract shown; a double-click opens one for editing.
''' </summary>
Public Class Frm_appoint
    ''' <summary>
    ''' Permission flags start at Y and are replaced from the Permission row; only an exact N
    ''' refuses an action.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mFormtext As String = ""
    ''' <summary>
    ''' Holds the hirer title, which has no box of its own. ShowContract or ShowAppoint fills it,
    ''' every save writes it, and ClearText empties it.
    ''' </summary>
    Private mArtitle As String = ""
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    Private Sub Frm_appoint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        ' The title is stored after the language file is applied, so SetMode builds the Add and
        ' Edit titles from the translated text. ClearText, which runs last, depends on this value.
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub

    Private Sub SetLanguage()
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not (System.IO.File.Exists(mFilename)) Then Exit Sub
        Using sr As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            ' The card type list is emptied only when a language file exists, before its lines are
            ' applied. ClearText later selects index 0, so the list needs at least one item by the
            ' end of Load.
            ComboCardtype.Items.Clear()
            Dim ln As String = sr.ReadLine()
            Do While Not (ln Is Nothing)
                Dim lnArr() As String = Split(ln, ",")
                Dim Objtype = Trim(lnArr(0))
                If Objtype = "LAB" Or Objtype = "BTN" Or Objtype = "CHB" Or Objtype = "TOT" Or Objtype = "GRB" Or Objtype = "TAB" Then ShowLangText(Me, TabControl, ToolTip, lnArr)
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
                ' A blank line ends the use of the file. At end of file Trim turns the Nothing
                ' from ReadLine into an empty string, which ends the loop the same way.
                If Trim(ln).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub

    ' OleDb (type 0) binds "?" by position, so parameters are added in the order of the SQL text.
    Private Function AddSqlParam(ByVal mParamValue As Object) As String
        Dim myParam As Object = myCmd.CreateParameter()
        ' Names follow the count already on the command, so the first parameter after a clear is
        ' @p0 and the next is @p1. Under OleDb each call returns ? and only the order counts,
        ' which is why each statement clears the list before the next one is built.
        myParam.ParameterName = "@p" & myCmd.Parameters.Count
        myParam.Value = mParamValue
        myCmd.Parameters.Add(myParam)
        If myDatabasetype = 0 Then Return "?"
        Return myParam.ParameterName
    End Function

    ' A new connection and command of the database type (0 OleDb, 1 SQL Server, 2 MySQL), opened.
    Private Sub OpenConn()
        ' Each call replaces myConn and myCmd without closing the old ones, so callers close their
        ' connection before the next call; a failed Open throws to the caller's Catch.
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
            ' Joining with an empty string turns a Nothing user code into an empty one, so the
            ' parameter always gets a string value.
            myCmd.CommandText = "Select * From Permission Where Usercode=" & AddSqlParam("" & myUserCode) & " And Formname=" & AddSqlParam(Me.Name)
            mySqldr = myCmd.ExecuteReader
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                ' One Save button serves both add and edit, so it is disabled only when both are
                ' refused.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_appoint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        Else
            ' The function keys mirror the tool strip: F2 saves, F3 deletes, F4 clears and F9
            ' closes. F12 flips the title mode that SaveData reads to choose insert or update.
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

    Private Sub Frm_appoint_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter was already turned into Tab in KeyDown; handling its character stops the focused
        ' control from acting on it too.
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        ' The mode in the title picks the action: A inserts, and any other mode updates.
        If ChkMode(Me.Text) = "A" Then Call AddData() Else Call EditData()
    End Sub

    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        ' A contract and an appointment code are required; the document number may be left blank.
        If Trim(TxtContractno.Text).Length = 0 Or Trim(TxtAppointcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            Call OpenConn()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myCmd.Transaction = myTr
            ' The first Docno row gives the last run number, which is raised by one and appended
            ' through RunDigit to Appointdocref. For example, a stored Appointdocrun of 41 gives
            ' run 42 and a number made of Appointdocref followed by RunDigit(42). If Docno has no
            ' row, Item throws and the Catch rolls back.
            If Trim(TxtDocno.Text).Length = 0 Then
                myCmd.CommandText = "Select * From Docno"
                mySqldr = myCmd.ExecuteReader
                mySqldr.Read()
                Dim mRun As Integer = mySqldr.Item("Appointdocrun") + 1
                TxtDocno.Text = mySqldr.Item("Appointdocref") & RunDigit(mRun)
                mySqldr.Close()
                ' The counter update runs inside the transaction, so it is kept only if the insert
                ' commits. After a failure TxtDocno keeps the drawn number, and the next save
                ' checks that number instead of drawing another.
                myCmd.CommandText = "Update Docno Set Appointdocrun=" & AddSqlParam(mRun)
                myCmd.ExecuteNonQuery()
                ' The Update's only parameter is cleared so that the duplicate check below starts
                ' again at @p0.
                myCmd.Parameters.Clear()
            End If
            ' The duplicate check covers both a drawn number and one typed by the user.
            myCmd.CommandText = "Select * From Appoint Where Docno=" & AddSqlParam(TxtDocno.Text)
            mySqldr = myCmd.ExecuteReader
            mySqldr.Read()
            ' On a duplicate the connection closes without a commit, and Exit Sub still runs
            ' Finally.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
            Dim mSql As String = "Insert Into Appoint (Docno,Days,Cardtype,Contractno,IDCard,Artitle,Arname,Appointday,Appointcode,Appointdes,Comments,Usercode,Username) Values ("
            ' Dates are stored without their time part. Cardtype keeps only the first character of
            ' the combo text, so the text of each item must start with its code; ShowAppoint maps
            ' a stored 2 back to index 1.
            mSql &= AddSqlParam(TxtDocno.Text) & "," & AddSqlParam(TxtDays.DateTime.Date) & "," & AddSqlParam(Mid(ComboCardtype.Text, 1, 1)) & ","
            mSql &= AddSqlParam(TxtContractno.Text) & "," & AddSqlParam(TxtIDCard.Text) & "," & AddSqlParam(mArtitle) & "," & AddSqlParam(TxtArname.Text) & ","
            mSql &= AddSqlParam(TxtAppointday.DateTime.Date) & "," & AddSqlParam(TxtAppointcode.Text) & "," & AddSqlParam(TxtAppointdes.Text) & ","
            ' EditData also overwrites Usercode and Username, so they name the user who saved
            ' last.
            mSql &= AddSqlParam(TxtComments.Text) & "," & AddSqlParam("" & myUserCode) & "," & AddSqlParam("" & myUserName) & ")"
            myCmd.CommandText = mSql
            myCmd.ExecuteNonQuery()
            myTr.Commit()
            myConn.Close()
            ' The grid is refreshed for the contract before ClearText runs; when myClearText is Y,
            ' ClearText then empties the grid again.
            Call ShowGrid(TxtContractno.Text)
            If myClearText = "Y" Then ClearText()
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

    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        ' Editing also needs the document number, because Docno identifies the row to update.
        If Trim(TxtDocno.Text).Length = 0 Or Trim(TxtContractno.Text).Length = 0 Or Trim(TxtAppointcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            Call OpenConn()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myCmd.Transaction = myTr
            myCmd.CommandText = "Select * From Appoint Where Docno=" & AddSqlParam(TxtDocno.Text)
            mySqldr = myCmd.ExecuteReader
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
            ' Every column except Docno is rewritten, including Contractno, so changing the
            ' contract moves the appointment to it. The parameters are added in the order of the
            ' text, with the Where value last, as the positional binding of OleDb needs.
            Dim mSql As String = "Update Appoint Set Days=" & AddSqlParam(TxtDays.DateTime.Date) & ",Cardtype=" & AddSqlParam(Mid(ComboCardtype.Text, 1, 1))
            mSql &= ",Contractno=" & AddSqlParam(TxtContractno.Text) & ",IDCard=" & AddSqlParam(TxtIDCard.Text) & ",Artitle=" & AddSqlParam(mArtitle)
            mSql &= ",Arname=" & AddSqlParam(TxtArname.Text) & ",Appointday=" & AddSqlParam(TxtAppointday.DateTime.Date)
            mSql &= ",Appointcode=" & AddSqlParam(TxtAppointcode.Text) & ",Appointdes=" & AddSqlParam(TxtAppointdes.Text)
            mSql &= ",Comments=" & AddSqlParam(TxtComments.Text) & ",Usercode=" & AddSqlParam("" & myUserCode) & ",Username=" & AddSqlParam("" & myUserName)
            mSql &= " Where Docno=" & AddSqlParam(TxtDocno.Text)
            myCmd.CommandText = mSql
            myCmd.ExecuteNonQuery()
            myTr.Commit()
            myConn.Close()
            Call ShowGrid(TxtContractno.Text)
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Every path through the Try ends in Add mode; the early exits before it leave the
            ' mode unchanged.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' The contract number is kept before ClearText empties its box, so the grid can be
        ' reloaded for the same contract after the delete.
        Dim mContractno As String = TxtContractno.Text
        Try
            Call OpenConn()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myCmd.Transaction = myTr
            myCmd.CommandText = "Select * From Appoint Where Docno=" & AddSqlParam(TxtDocno.Text)
            mySqldr = myCmd.ExecuteReader
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
            myCmd.CommandText = "Delete From Appoint Where Docno=" & AddSqlParam(TxtDocno.Text)
            myCmd.ExecuteNonQuery()
            myTr.Commit()
            myConn.Close()
            Call ClearText()
            Call ShowGrid(mContractno)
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

    Private Sub ClearText()
        ' Resets the form to Add mode with today's dates and the first card type; the grid is
        ' emptied because no contract is selected.
        Me.Text = SetMode(mFormtext, "Add")
        TxtDocno.Text = ""
        TxtDays.DateTime = Date.Now
        ComboCardtype.SelectedIndex = 0
        TxtContractno.Text = ""
        TxtIDCard.Text = ""
        mArtitle = ""
        TxtArname.Text = ""
        TxtAppointday.DateTime = Date.Now
        TxtAppointcode.Text = ""
        TxtAppointdes.Text = ""
        TxtComments.Text = ""
        GridAppoint.DataSource = Nothing
        TxtDocno.Focus()
    End Sub

    Private Sub BtnSeekContract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekContract.Click
        Dim FRM As Form
        ' Card type index 1 searches credit contracts, and any other index searches card
        ' contracts; ShowContract reads the matching head table the same way.
        If ComboCardtype.SelectedIndex = 1 Then FRM = New Frm_seekarcredit Else FRM = New Frm_seekarcard
        FRM.Location = New Point(129, 101)
        FRM.ShowDialog(Me)
        ' The modal seek form returns the chosen contract in myFormParameterStrA; a blank value
        ' means nothing was picked.
        If Trim(myFormParameterStrA).Length > 0 Then
            TxtContractno.Text = myFormParameterStrA
            Call ShowContract(myFormParameterStrA)
        End If
    End Sub

    Private Sub TxtContractno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtContractno.Leave
        ' Any text, spaces included, starts the lookup, so each Leave reloads the hirer and the
        ' grid.
        If TxtContractno.Text.Length > 0 Then Call ShowContract(TxtContractno.Text)
    End Sub

    ''' <summary>
    ''' Fills the hirer from the contract head of the card type chosen and lists its appointments.
    ''' </summary>
    Private Sub ShowContract(ByVal SeekCode As String)
        Try
            Call OpenConn()
            ' The combo index chooses between the two head tables, so the card type must be set
            ' before the contract is looked up. ToString below turns null columns into empty text.
            myCmd.CommandText = "Select * From " & If(ComboCardtype.SelectedIndex = 1, "Arcredithead", "Arcardhead") & " Where Contractno=" & AddSqlParam(SeekCode)
            mySqldr = myCmd.ExecuteReader
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtIDCard.Text = mySqldr.Item("IDCard").ToString
                mArtitle = mySqldr.Item("Artitle").ToString
                TxtArname.Text = mySqldr.Item("Arname").ToString
            Else
                TxtIDCard.Text = ""
                mArtitle = ""
                TxtArname.Text = ""
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        ' The grid reload runs outside the Try, after success, a miss or an error alike, so it
        ' lists any appointments stored under this number.
        Call ShowGrid(SeekCode)
    End Sub

    Private Sub ShowGrid(ByVal SeekCode As String)
        Try
            Call OpenConn()
            myCmd.CommandText = "Select Docno,Appointday,Appointcode,Appointdes,Comments From Appoint Where Contractno=" & AddSqlParam(SeekCode) & " Order By Appointday,Docno"
            ' The adapter must match the provider of myCmd; OpenConn builds both from the same
            ' myDatabasetype, so the DirectCast holds.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter(DirectCast(myCmd, OleDb.OleDbCommand))
                Case 1
                    myAdapter = New SqlDataAdapter(DirectCast(myCmd, SqlCommand))
                Case 2
                    myAdapter = New MySqlDataAdapter(DirectCast(myCmd, MySqlCommand))
            End Select
            Dim ds As New DataSet
            ' Fill runs the query on the open connection. The table is named Appoint and bound as
            ' the grid's source, ordered by appointment date and then by document number.
            myAdapter.Fill(ds, "Appoint")
            GridAppoint.DataSource = ds.Tables("Appoint")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridAppoint_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridAppoint.DoubleClick
        ' CurrentRow is Nothing when the grid is empty; otherwise the Docno column of the query
        ' loads that appointment.
        If GridAppoint.CurrentRow Is Nothing Then Exit Sub
        Call ShowAppoint(GridAppoint.CurrentRow.Cells("Docno").Value.ToString)
    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        If TxtDocno.Text.Length > 0 Then Call ShowAppoint(TxtDocno.Text)
    End Sub

    Private Sub ShowAppoint(ByVal SeekCode As String)
        Try
            Call OpenConn()
            myCmd.CommandText = "Select * From Appoint Where Docno=" & AddSqlParam(SeekCode)
            mySqldr = myCmd.ExecuteReader
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Columns are assigned as the reader returns them, so a null in any of them raises
                ' an error that the Catch reports, after the title has already become Edit and
                ' some fields are filled.
                Me.Text = SetMode(mFormtext, "Edit")
                TxtDocno.Text = mySqldr.Item("Docno")
                TxtDays.DateTime = mySqldr.Item("Days")
                ' Only a stored 2 selects index 1; any other value, including an empty one,
                ' selects index 0.
                ComboCardtype.SelectedIndex = If(mySqldr.Item("Cardtype").ToString = "2", 1, 0)
                TxtContractno.Text = mySqldr.Item("Contractno")
                TxtIDCard.Text = mySqldr.Item("IDCard")
                mArtitle = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtAppointday.DateTime = mySqldr.Item("Appointday")
                TxtAppointcode.Text = mySqldr.Item("Appointcode")
                TxtAppointdes.Text = mySqldr.Item("Appointdes")
                TxtComments.Text = mySqldr.Item("Comments")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        ' The grid is reloaded only when the title is in Edit mode, which a found appointment
        ' sets. A miss leaves the grid as it was, unless the title was already in Edit mode.
        If ChkMode(Me.Text) = "E" Then Call ShowGrid(TxtContractno.Text)
    End Sub

    Private Sub BtnSeekAppointcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekAppointcode.Click
        Dim FRM = New Frm_seekappointcode
        FRM.Location = New Point(129, 101)
        FRM.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowAppointcode(myFormParameterStrA)
    End Sub

    Private Sub TxtAppointcode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAppointcode.Leave
        If TxtAppointcode.Text.Length > 0 Then Call ShowAppointcode(TxtAppointcode.Text)
    End Sub

    Private Sub ShowAppointcode(ByVal SeekCode As String)
        Try
            Call OpenConn()
            myCmd.CommandText = "Select * From Appointcode Where Appointcode=" & AddSqlParam(SeekCode)
            mySqldr = myCmd.ExecuteReader
            mySqldr.Read()
            ' A known code fills in its description. An unknown code keeps the typed code and
            ' blanks the description, and AddData checks only that the code is not empty, so such
            ' a code can still be saved.
            If mySqldr.HasRows = True Then
                TxtAppointcode.Text = mySqldr.Item("Appointcode")
                TxtAppointdes.Text = mySqldr.Item("Appointdes")
            Else
                TxtAppointdes.Text = ""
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
