Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

' Service charges of a contract: one Servicehead document (Docno, Cardtype 1 = Arcardhead,
' 2 = Arcredithead) with its Servicedetail lines. A line is open (Status N) until Frm_bill takes it
' (Status Y, RefNo); CalcService/CalcServiceCredit sum the open lines through View_service.
Public Class Frm_service
    ''' <summary>
    ''' Permission flags start as "Y" and CleckPermission overwrites them with the upper-cased
    ''' values of this user's Permission row. Every guard tests only for "N", so any other stored
    ''' value, including an empty one, leaves the action allowed.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""
    ''' <summary>
    ''' mChkLoop gates GridView_CellValueChanged. It is False while the code itself writes cells
    ''' (ClearText, AddLine, ShowService, ShowServicecode), so those writes do not start lookups or
    ''' total recalculation. It becomes True once a blank or loaded document is fully in the grid.
    ''' </summary>
    Private mChkLoop As Boolean = False
    ''' <summary>
    ''' mChkrundoc is "Y" only after BtnAutorun has proposed a number. WriteData then takes a fresh
    ''' number from Docno at save time, and ClearText resets the flag to "N".
    ''' </summary>
    Private mChkrundoc As String = "N"
    ''' <summary>
    ''' These are default message texts. SetLanguage replaces each one from an MSG line whose second
    ''' field is ERR, ADD, EDT, DEL, WAN, NFD or DUP.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' SetLanguage runs before mFormtext is captured, so the saved base title is the translated
    ''' one, and SetMode builds the Add and Edit titles from it. Permissions are read before
    ''' ClearText opens the first blank document.
    ''' </summary>
    Private Sub Frm_service_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns one comma-separated line at a time. The first field
    ''' picks the kind of control the line applies to; for MSG lines the second field picks which
    ''' message to replace. When the file is missing, the designer texts and default messages stay.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not (System.IO.File.Exists(mFilename)) Then Exit Sub
        Using sr As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            Dim ln As String = sr.ReadLine()
            ' ComboCardtype loses its designer items whenever the language file exists, before any
            ' line is read.
            ComboCardtype.Items.Clear()
            Do While Not (ln Is Nothing)
                Dim lnArr() As String = Split(ln, ",")
                Dim Objtype = Trim(lnArr(0))
                If Objtype = "LAB" Or Objtype = "BTN" Or Objtype = "CHB" Or Objtype = "TOT" Or Objtype = "GRB" Or Objtype = "TAB" Then ShowLangText(Me, TabControl, ToolTip, lnArr)
                If Objtype = "CMB" Then ShowLangCombo(Me, TabControl, lnArr)
                If Objtype = "FRM" Then ShowLangForm(Me, lnArr)
                If Objtype = "TST" Or Objtype = "TSP" Then ShowLangToolStrip(Me, lnArr)
                If Objtype = "GRD" Then ShowLangGrid(Me, GridView, lnArr)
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
                ' A blank line stops the reading just as end of file does, because Trim of Nothing
                ' gives an empty string. Lines after the first blank line are never applied.
                If Trim(ln).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub

    ' OleDb (type 0) binds "?" by position, so parameters are added in the order of the SQL text.
    Private Function AddSqlParam(ByVal mParamName As String, ByVal mParamValue As Object) As String
        ' The parameter is created by myCmd, so it has the type of the current provider. Call this
        ' only after OpenConn, because OpenConn replaces myCmd. For example, AddSqlParam("Docno",
        ' "S01") adds @Docno and returns "@Docno" on SQL Server or MySQL, but returns "?" on
        ' OleDb.
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@" & mParamName
        myParam.Value = mParamValue
        myCmd.Parameters.Add(myParam)
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mParamName
    End Function

    ''' <summary>
    ''' Creates a new connection and command for the provider chosen by myDatabasetype (0 OleDb, 1
    ''' SqlClient, 2 MySQL). Any parameters added before this call are left on the old command. myTr
    ''' is reset so that statements run outside a transaction do not carry an earlier one.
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
            ' A reader stays open in mySqldr. The caller must close it before running another
            ' command on the same connection, which is why each reader below is closed before the
            ' next RunSql.
            If mRead Then mySqldr = .ExecuteReader Else .ExecuteNonQuery()
            ' Clearing here makes every statement start with only the parameters added for it.
            .Parameters.Clear()
        End With
    End Sub

    ' Fills a table (of mDs when given) from mSql and the parameters AddSqlParam gave it.
    Private Function FillTable(ByVal mSql As String, ByVal mTable As String, Optional ByVal mDs As DataSet = Nothing) As DataTable
        ' The adapter wraps myCmd, so the parameters must be added before the call and are cleared
        ' afterwards. The command gets no transaction here, so this is used only for reads outside
        ' WriteData.
        If mDs Is Nothing Then mDs = New DataSet
        myCmd.CommandText = mSql
        myCmd.Connection = myConn
        Select Case myDatabasetype
            Case 0 : myAdapter = New OleDbDataAdapter(CType(myCmd, OleDbCommand))
            Case 1 : myAdapter = New SqlDataAdapter(CType(myCmd, SqlCommand))
            Case 2 : myAdapter = New MySqlDataAdapter(CType(myCmd, MySqlCommand))
        End Select
        myAdapter.Fill(mDs, mTable)
        myCmd.Parameters.Clear()
        Return mDs.Tables(mTable)
    End Function

    ''' <summary>
    ''' Writes the log entry through the same connection, command and transaction as the change,
    ''' keyed by TxtDocno. The events are "A", "E", "D", "P" and "S", so a rolled-back save leaves
    ''' no log row.
    ''' </summary>
    Private Sub SaveLog(ByVal mEvent As String)
        Select Case myDatabasetype
            Case 0
                SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, mEvent, "", myConn, myCmd, myTr)
            Case 1
                SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, mEvent, "", myConn, myCmd, myTr)
            Case 2
                SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, mEvent, "", myConn, myCmd, myTr)
        End Select
    End Sub

    ''' <summary>
    ''' With no Permission row for this user and form, the "Y" defaults stay. Disabling toolbar
    ''' buttons does not block the F-keys, so SaveData, DeleteData and PrintData test the flags
    ''' again.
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
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Enter and Down act as Tab and Up acts as Shift+Tab. The function keys mirror the toolbar.
    ''' F12 toggles the title's mode through SwitchMode, and SaveData reads that mode to choose
    ''' between insert and update.
    ''' </summary>
    Private Sub Frm_service_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
            If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
            If e.Control And e.KeyCode = Keys.L Then
                ' Ctrl+L passes this form's name to Frm_language through myFormParameterStrA,
                ' except when myVersion is "SS".
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim FRM = New Frm_language
                    FRM.Location = New Point(129, 101)
                    FRM.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub Frm_service_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character, so controls do not also react to the key that KeyDown
        ' already turned into a Tab.
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub

    ' The grid takes its own keys while it has the focus, as in the contract forms.
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        ' Restores form-level key handling once the grid loses the focus.
        KeyPreview = True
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

    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        ' The mode comes from the title: ClearText sets Add, ShowService sets Edit, and F12
        ' switches between them.
        If ChkMode(Me.Text) = "A" Then Call AddData() Else Call EditData()
    End Sub

    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        WriteData("A")
    End Sub

    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        WriteData("E")
    End Sub

    ' mMode "A" inserts a new document, "E" rewrites the head and the lines of one that exists.
    ' Lines with no amount are not kept; the rest are numbered 1, 2, ... in grid order.
    Private Sub WriteData(ByVal mMode As String)
        ' A document needs both a number and a contract. Lines are not checked here; a document
        ' can be saved with no lines.
        If Trim(TxtDocno.Text).Length = 0 Or Trim(TxtContractno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(If(mMode = "A", mAddMsg, mEditMsg), "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim mSql As String
        Dim i As Integer
        Dim mItem As Integer = 0
        Try
            ' CloseEditor commits a cell still being edited, so that cell's value is included in
            ' both the total and the saved lines.
            GridView.CloseEditor()
            CalTotal()
            OpenConn()
            ' One transaction covers the numbering, the head, the rewrite of the lines and the
            ' log. Any exception rolls all of them back.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' A number is taken again at save time only for a new document, when the global
            ' myRunDoc is on and Autorun was used. For example, with Servicedocref "SV" and
            ' Servicedocrun 41, the document becomes "SV" followed by RunDigit(42), and the
            ' counter is raised to 42 in the same transaction.
            If mMode = "A" And myRunDoc = "Y" And mChkrundoc = "Y" Then
                RunSql("Select * From Docno", True)
                If mySqldr.Read() Then
                    TxtDocno.Text = mySqldr.Item("Servicedocref") & RunDigit(mySqldr.Item("Servicedocrun") + 1)
                    ' The reader must be closed before the Update can run on this connection.
                    mySqldr.Close()
                    RunSql("Update Docno Set Servicedocrun=Servicedocrun+1")
                End If
                mySqldr.Close()
            End If
            RunSql("Select * From Servicehead Where Docno=" & AddSqlParam("Docno", TxtDocno.Text), True)
            mySqldr.Read()
            ' One comparison covers both modes. In Add, an existing row is a duplicate; in Edit, a
            ' missing row is not found. In either case the transaction is rolled back before
            ' anything is written.
            If mySqldr.HasRows = (mMode = "A") Then
                MessageBox.Show(If(mMode = "A", mDupMsg, mNotFoundMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myTr.Rollback()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            ' In Add, mSql ends as the head Insert. In Edit, the head is updated at once and mSql
            ' becomes the delete of the old lines, so the single RunSql after this block runs
            ' whichever statement applies.
            If mMode = "A" Then
                mSql = "Insert Into Servicehead (Docno,Days,Cardtype,Contractno,IDCard,Artitle,Arname,Totalall,Comments,Usercode,Username) Values ("
                mSql &= AddSqlParam("Docno", TxtDocno.Text) & "," & AddSqlParam("Days", TxtDays.DateTime.Date) & ","
                ' Cardtype is the first character of the combo text, so the items must start with
                ' "1" or "2". ShowCard and BtnSeekCard apply the same test.
                mSql &= AddSqlParam("Cardtype", Mid(ComboCardtype.Text, 1, 1)) & "," & AddSqlParam("Contractno", TxtContractno.Text) & ","
                mSql &= AddSqlParam("IDCard", TxtIDCard.Text) & "," & AddSqlParam("Artitle", TxtArtitle.Text) & "," & AddSqlParam("Arname", TxtArname.Text) & ","
                mSql &= AddSqlParam("Totalall", TxtTotalall.Value) & "," & AddSqlParam("Comments", TxtComments.Text) & ","
                mSql &= AddSqlParam("Usercode", myUserCode) & "," & AddSqlParam("Username", myUserName) & ")"
            Else
                mSql = "Update Servicehead Set Days=" & AddSqlParam("Days", TxtDays.DateTime.Date)
                mSql &= ",Cardtype=" & AddSqlParam("Cardtype", Mid(ComboCardtype.Text, 1, 1))
                mSql &= ",Contractno=" & AddSqlParam("Contractno", TxtContractno.Text)
                mSql &= ",IDCard=" & AddSqlParam("IDCard", TxtIDCard.Text)
                mSql &= ",Artitle=" & AddSqlParam("Artitle", TxtArtitle.Text)
                mSql &= ",Arname=" & AddSqlParam("Arname", TxtArname.Text)
                mSql &= ",Totalall=" & AddSqlParam("Totalall", TxtTotalall.Value)
                mSql &= ",Comments=" & AddSqlParam("Comments", TxtComments.Text)
                mSql &= ",Usercode=" & AddSqlParam("Usercode", myUserCode)
                mSql &= ",Username=" & AddSqlParam("Username", myUserName)
                mSql &= " Where Docno=" & AddSqlParam("Docno", TxtDocno.Text)
                RunSql(mSql)
                mSql = "Delete From Servicedetail Where Docno=" & AddSqlParam("Docno", TxtDocno.Text)
            End If
            RunSql(mSql)
            For i = 0 To GridView.RowCount - 1
                ' CellValue reads an empty cell as 0, so blank rows are dropped, while negative
                ' amounts are kept. For example, grid rows with totals 100, 0 and 50 are saved as
                ' Item 1 and Item 2.
                If CellValue(i, "Total") <> 0 Then
                    mItem = mItem + 1
                    mSql = "Insert Into Servicedetail (Docno,Item,Servicecode,Servicedes,Total,Status,RefNo) Values ("
                    mSql &= AddSqlParam("Docno", TxtDocno.Text) & "," & AddSqlParam("Item", mItem) & ","
                    mSql &= AddSqlParam("Servicecode", GridView.GetRowCellValue(i, "Servicecode") & "") & ","
                    mSql &= AddSqlParam("Servicedes", GridView.GetRowCellValue(i, "Servicedes") & "") & ","
                    mSql &= AddSqlParam("Total", GridView.GetRowCellValue(i, "Total")) & ","
                    ' Only an exact "Y" is kept; anything else is stored as open "N". Status and
                    ' RefNo are carried over from the loaded lines, so rewriting an edited
                    ' document keeps the lines already taken by a bill.
                    mSql &= AddSqlParam("Status", If(GridView.GetRowCellValue(i, "Status") & "" = "Y", "Y", "N")) & ","
                    mSql &= AddSqlParam("RefNo", GridView.GetRowCellValue(i, "RefNo") & "") & ")"
                    RunSql(mSql)
                End If
            Next
            ' The log is written before Commit, so it stays inside the transaction.
            SaveLog(mMode)
            myTr.Commit()
            myConn.Close()
            ' With the global myClearText set to "Y", the form starts a new document. Otherwise it
            ' reloads the saved one, which shows the renumbered lines and any generated number.
            If myClearText = "Y" Then ClearText() Else ShowService(TxtDocno.Text)
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback is wrapped because the transaction may not exist yet (OpenConn sets myTr to
            ' Nothing) or may already be finished.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Finally also runs after the early Exit Sub inside Try, and closing a connection that
            ' is already closed does nothing.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes the head and then every line with the same Docno in one transaction, with the log
    ''' entry included, and then starts a blank document.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            OpenConn()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            RunSql("Select * From Servicehead Where Docno=" & AddSqlParam("Docno", TxtDocno.Text), True)
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myTr.Rollback()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            RunSql("Delete From Servicehead Where Docno=" & AddSqlParam("Docno", TxtDocno.Text))
            RunSql("Delete From Servicedetail Where Docno=" & AddSqlParam("Docno", TxtDocno.Text))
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

    ''' <summary>
    ''' Returns the form to Add mode with today's date and the first card type. mChkLoop stays False
    ''' until the blank grid is built, so no lookups run while it fills.
    ''' </summary>
    Private Sub ClearText()
        mChkLoop = False
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "N"
        TxtDocno.Text = ""
        TxtDays.DateTime = Date.Now
        ComboCardtype.SelectedIndex = 0
        TxtContractno.Text = ""
        TxtIDCard.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtComments.Text = ""
        TxtTotalall.Value = 0
        Try
            OpenConn()
            ' The query is meant to return no rows. It only gives the grid a Servicedetail table
            ' with the right columns to add lines to.
            GridControl.DataSource = FillTable("Select * From Servicedetail Where Docno='XXXBlankXXX'", "Servicedetail")
            myConn.Close()
            ' Ten empty lines are offered. WriteData later drops every line whose Total is still
            ' 0.
            For i As Integer = 1 To 10
                AddLine()
            Next
            GridView.MoveFirst()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        TxtDocno.Focus()
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' AddLine saves and restores mChkLoop, so it works both inside ClearText (flag already False)
    ''' and from the button (flag True). The Item value it sets comes from RowCount and is only for
    ''' display; the saved Item numbers are counted again in WriteData.
    ''' </summary>
    Private Sub AddLine()
        Dim mLoop As Boolean = mChkLoop
        mChkLoop = False
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Item"), GridView.RowCount)
        GridView.SetFocusedRowCellValue(GridView.Columns("Servicecode"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Servicedes"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Total"), 0D)
        GridView.SetFocusedRowCellValue(GridView.Columns("Status"), "N")
        GridView.SetFocusedRowCellValue(GridView.Columns("RefNo"), "")
        mChkLoop = mLoop
    End Sub

    Private Sub BtnAddDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddDetail.Click
        AddLine()
    End Sub

    Private Sub BtnDeleteDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteDetail.Click
        ' The row leaves the grid only. The database changes at the next save.
        GridView.DeleteRow(GridView.FocusedRowHandle)
        CalTotal()
    End Sub

    ''' <summary>
    ''' Nothing and DBNull count as 0. Text that CDec cannot convert throws an exception, which ends
    ''' a save in its Catch.
    ''' </summary>
    Private Function CellValue(ByVal mRow As Integer, ByVal mField As String) As Decimal
        Dim mValue As Object = GridView.GetRowCellValue(mRow, mField)
        If mValue Is Nothing OrElse IsDBNull(mValue) Then Return 0
        Return CDec(mValue)
    End Function

    ''' <summary>
    ''' Sums every row, including rows whose amount is zero. The result in TxtTotalall is the value
    ''' WriteData stores as Totalall.
    ''' </summary>
    Private Sub CalTotal()
        Dim mTotal As Decimal = 0
        For i As Integer = 0 To GridView.RowCount - 1
            mTotal = mTotal + CellValue(i, "Total")
        Next
        TxtTotalall.Value = mTotal
    End Sub

    ''' <summary>
    ''' Shows the next number without raising Servicedocrun. The counter is raised only by
    ''' WriteData, which may then take a different number if another save used this one first.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        Try
            OpenConn()
            RunSql("Select * From Docno", True)
            If mySqldr.Read() Then
                TxtDocno.Text = mySqldr.Item("Servicedocref") & RunDigit(mySqldr.Item("Servicedocrun") + 1)
                mChkrundoc = "Y"
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        TxtDocno.Focus()
    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ' Leaving the field with a known number loads that document in Edit mode. An unknown
        ' number leaves the form as it is.
        If TxtDocno.Text.Length > 0 Then Call ShowService(TxtDocno.Text)
    End Sub

    ''' <summary>
    ''' Loads the head into the fields and its lines, ordered by Item, into the grid in place of the
    ''' blank table. Totalall is recalculated from the lines rather than read from the head. When no
    ''' head is found, nothing on the form changes.
    ''' </summary>
    Private Sub ShowService(ByVal SeekCode As String)
        Try
            OpenConn()
            RunSql("Select * From Servicehead Where Docno=" & AddSqlParam("Docno", SeekCode), True)
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mChkLoop = False
                Me.Text = SetMode(mFormtext, "Edit")
                TxtDocno.Text = mySqldr.Item("Docno")
                If Not IsDBNull(mySqldr.Item("Days")) Then TxtDays.DateTime = mySqldr.Item("Days")
                ' Cardtype "2" selects the second combo item; any other value selects the first.
                ComboCardtype.SelectedIndex = If(mySqldr.Item("Cardtype") = "2", 1, 0)
                TxtContractno.Text = mySqldr.Item("Contractno")
                TxtIDCard.Text = mySqldr.Item("IDCard")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtComments.Text = mySqldr.Item("Comments")
                mySqldr.Close()
                ' This parameter is added after the reader was closed and RunSql had cleared the
                ' earlier one, so the Docno binds to this query only.
                GridControl.DataSource = FillTable("Select * From Servicedetail Where Docno=" & AddSqlParam("Docno", SeekCode) & " Order By Item", "Servicedetail")
                CalTotal()
                mChkLoop = True
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ' The contract is looked up in the card table of the chosen card type.
    Private Sub BtnSeekCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCard.Click
        Dim FRM As Form
        If Mid(ComboCardtype.Text, 1, 1) = "2" Then FRM = New Frm_seekarcredit Else FRM = New Frm_seekarcard
        FRM.Location = New Point(129, 101)
        FRM.ShowDialog(Me)
        ' myFormParameterStrA is a shared global that the search form fills with the chosen
        ' contract number. When it is empty, the fields are left as they are.
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowCard(myFormParameterStrA)
        TxtContractno.Focus()
    End Sub

    Private Sub TxtContractno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContractno.Leave
        If TxtContractno.Text.Length > 0 Then Call ShowCard(TxtContractno.Text)
    End Sub

    ''' <summary>
    ''' Copies the contract's ID card, title and name into the head. The table name is chosen from
    ''' two fixed names; only the contract number is passed as a parameter.
    ''' </summary>
    Private Sub ShowCard(ByVal SeekCode As String)
        Try
            OpenConn()
            RunSql("Select * From " & If(Mid(ComboCardtype.Text, 1, 1) = "2", "Arcredithead", "Arcardhead") & " Where Contractno=" & AddSqlParam("Contractno", SeekCode), True)
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtContractno.Text = mySqldr.Item("Contractno")
                TxtIDCard.Text = mySqldr.Item("IDCard")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub RpServicecode_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpServicecode.ButtonClick
        Dim FRM = New Frm_seekservicecode
        FRM.Location = New Point(129, 101)
        FRM.ShowDialog(Me)
        ' The chosen code is written to the focused grid line by ShowServicecode.
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowServicecode(myFormParameterStrA)
    End Sub

    Private Sub GridView_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        ' Cell changes made by the code itself are ignored. Only the user's edits look up a code
        ' or recalculate the total.
        If mChkLoop = False Then Exit Sub
        If e.Column.Name = "Servicecode" Then Call ShowServicecode(e.Value & "")
        If e.Column.Name = "Total" Then Call CalTotal()
    End Sub

    ' Puts the service code and its description in the focused line.
    Private Sub ShowServicecode(ByVal SeekCode As String)
        Try
            OpenConn()
            RunSql("Select * From Servicecode Where Servicecode=" & AddSqlParam("Servicecode", SeekCode), True)
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' mChkLoop is cleared so that writing the Servicecode cell does not call this
                ' method again through CellValueChanged. An unknown code leaves the typed text in
                ' the cell.
                mChkLoop = False
                GridView.SetFocusedRowCellValue(GridView.Columns("Servicecode"), mySqldr.Item("Servicecode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Servicedes"), mySqldr.Item("Servicedes"))
                mChkLoop = True
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' "P" shows the report and any other value opens the report designer, each guarded by its own
    ''' flag. The data is the View_service rows of the current Docno, ordered by Item.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim myDs As New DataSet
        Try
            Cursor.Current = Cursors.WaitCursor
            OpenConn()
            FillTable("Select * From View_service Where Docno=" & AddSqlParam("Docno", TxtDocno.Text) & " Order By Item", "View_service", myDs)
            ' Only printing needs rows. The designer opens even for an empty or unknown document,
            ' so the template can be edited without one.
            If mChkprintdata = "P" And myDs.Tables("View_service").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(myReportPath & "\Rep_service.mrt")
            ' The template is compiled before its variables are set, and the company and user
            ' values are filled in from globals.
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Companyaddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            myReport.RegData(myDs)
            If mChkprintdata = "P" Then myReport.Show() Else myReport.Design()
            ' The log, "P" for print or "S" for design, is written in its own transaction after
            ' the viewer or designer call returns.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            SaveLog(If(mChkprintdata = "P", "P", "S"))
            myTr.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
End Class
