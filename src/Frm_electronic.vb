Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

' An electronics stock item (Electronic, keyed by Electronic_SN), as Frm_other is for other goods.
' The contract forms take it out of stock (Electronic_stock, Arcardtype, Refproduct).
Public Class Frm_electronic
    ''' <summary>
    ''' Permission flags, each "Y" or "N" once CleckPermission has uppercased the Permission row.
    ''' They stay "Y" when no row exists for this user and form. SaveData, AddData, EditData,
    ''' DeleteData and PrintData test them again even after the tool buttons are disabled, so the
    ''' F-key shortcuts follow the same rights.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""
    ''' <summary>
    ''' Default prompts. SetLanguage replaces any of them that has a matching MSG line in the
    ''' language file, and every error box in this form appends the exception text after mErrorMsg.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    Private Sub Frm_electronic_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The language file is applied before the title is stored in mFormtext, so a translated
        ' FRM caption becomes the base that SetMode later decorates with Add or Edit. ClearText
        ' runs last and selects combo items by index, so the lists must already hold items by
        ' then.
        CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub

    Private Sub SetLanguage()
        ' Reads "<form name>.ns" beside the program, one comma-separated line per entry with a
        ' type tag first. Reading stops at the end of the file or at the first blank line, because
        ' Trim of Nothing gives an empty string. If the file is missing, the combo lists keep
        ' their designer items.
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not (System.IO.File.Exists(mFilename)) Then Exit Sub
        Using sr As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            Dim ln As String = sr.ReadLine()
            ' The three combo lists are emptied before the loop, so CMB lines start from empty
            ' lists. ShowElectronic picks status and card-type items by their position, so the
            ' order of items in the file decides which stored code each item stands for.
            ComboElectronic_status.Items.Clear()
            ComboElectronic_stock.Items.Clear()
            ComboArcardtype.Items.Clear()
            Do While Not (ln Is Nothing)
                Dim lnArr() As String = Split(ln, ",")
                Dim Objtype = Trim(lnArr(0))
                If Objtype = "LAB" Or Objtype = "BTN" Or Objtype = "CHB" Or Objtype = "TOT" Or Objtype = "GRB" Or Objtype = "TAB" Then ShowLangText(Me, TabControl, ToolTip, lnArr)
                If Objtype = "CMB" Then ShowLangCombo(Me, TabControl, lnArr)
                If Objtype = "FRM" Then ShowLangForm(Me, lnArr)
                If Objtype = "TST" Or Objtype = "TSP" Then ShowLangToolStrip(Me, lnArr)
                ' A MSG line carries a second tag that names the prompt it replaces; any other tag
                ' is ignored.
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
        ' The parameter is added to the shared myCmd, so one statement's parameters pile up across
        ' calls until RunSql or PrintData clears them. The returned text is the placeholder to
        ' splice into the SQL: AddSqlParam("Usercode", x) yields "@Usercode" for database types 1
        ' and 2 and "?" for type 0.
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@" & mParamName
        myParam.Value = mParamValue
        myCmd.Parameters.Add(myParam)
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mParamName
    End Function

    Private Sub OpenConn()
        ' Creates a new connection and command for the provider chosen by myDatabasetype (0 OleDb,
        ' 1 SQL Server, 2 MySQL). Every database method here calls this first, so no parameters or
        ' readers carry over from an earlier operation.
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
        ' Clearing myTr makes RunSql run without a transaction unless the caller begins one after
        ' OpenConn.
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
            ' Parameters are cleared only after the command has run, so the next RunSql starts
            ' from an empty list. A reader left in mySqldr is closed by each caller before it
            ' issues the next statement on this connection.
            If mRead Then mySqldr = .ExecuteReader Else .ExecuteNonQuery()
            .Parameters.Clear()
        End With
    End Sub

    Private Sub SaveLog(ByVal mEvent As String)
        ' Writes the audit entry through the provider-specific helper, keyed by the serial number
        ' on screen and an event code: "A" or "E" from WriteData, "D" from DeleteData, and "P" or
        ' "S" from PrintData. The helper receives the open connection, command and current
        ' transaction, and WriteData and DeleteData call it before Commit.
        Select Case myDatabasetype
            Case 0
                SaveLogAccess(Me.Text, Me.Name, TxtElectronic_SN.Text, mEvent, "", myConn, myCmd, myTr)
            Case 1
                SaveLogSQLServer(Me.Text, Me.Name, TxtElectronic_SN.Text, mEvent, "", myConn, myCmd, myTr)
            Case 2
                SaveLogMySQL(Me.Text, Me.Name, TxtElectronic_SN.Text, mEvent, "", myConn, myCmd, myTr)
        End Select
    End Sub

    Private Sub CleckPermission()
        Try
            OpenConn()
            ' Read is called before HasRows. If no Permission row matches, every flag keeps its
            ' "Y" default and all buttons stay enabled.
            RunSql("Select * From Permission Where Usercode=" & AddSqlParam("Usercode", myUserCode) & " And Formname=" & AddSqlParam("Formname", Me.Name), True)
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save is disabled only when both add and edit are refused, because the single
                ' Save button serves both modes.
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

    Private Sub Frm_electronic_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward, and Up moves it back, by sending Tab or Shift+Tab.
        ' F12 flips the title between Add and Edit through SwitchMode, and SaveData reads that
        ' title to choose between an insert and an update.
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
            ' Ctrl+L opens the language editor for this form, passing the form name through the
            ' shared myFormParameterStrA. It is not offered when myVersion is "SS".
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

    Private Sub Frm_electronic_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character that KeyDown has already turned into a Tab, so the key does
        ' not act twice.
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
        ' The mode comes from the window title. ShowElectronic sets it to Edit when the serial
        ' number exists, while ClearText, DeleteData and an edit through WriteData set it back to
        ' Add.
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

    ' mMode "A" inserts a new serial number, "E" rewrites the item that has it.
    Private Sub WriteData(ByVal mMode As String)
        ' A blank serial number is refused before any prompt appears or any connection opens.
        If Trim(TxtElectronic_SN.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(If(mMode = "A", mAddMsg, mEditMsg), "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim mSql As String
        Try
            OpenConn()
            ' The existence check, the write and the SaveLog call all run on one connection under
            ' one ReadCommitted transaction, which a single Commit ends.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            RunSql("Select * From Electronic Where Electronic_SN=" & AddSqlParam("Electronic_SN", TxtElectronic_SN.Text), True)
            mySqldr.Read()
            ' One test covers both modes: an add expects no row and an edit expects one. For
            ' example, mode "A" with an existing serial gives True = True and shows the duplicate
            ' message. Mode "E" with no row gives False = False and shows the not-found message.
            If mySqldr.HasRows = (mMode = "A") Then
                MessageBox.Show(If(mMode = "A", mDupMsg, mNotFoundMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            If mMode = "A" Then
                mSql = "Insert Into Electronic (Electronic_SN,Electronic_code,Electronic_part,Electronic_brandcode,Electronic_brand,Electronic_model,"
                mSql &= "Electronic_color,Electronic_other,Electronic_status,Refproduct,Arcardtype,Electronic_cost,Electronic_price,Profit,"
                mSql &= "Electronic_stock,Electronic_locationcode,Electronic_locationdes) Values ("
                mSql &= AddSqlParam("Electronic_SN", TxtElectronic_SN.Text) & "," & AddSqlParam("Electronic_code", TxtElectronic_code.Text) & "," & AddSqlParam("Electronic_part", TxtElectronic_part.Text) & ","
                mSql &= AddSqlParam("Electronic_brandcode", TxtElectronic_brandcode.Text) & "," & AddSqlParam("Electronic_brand", TxtElectronic_brand.Text) & ","
                mSql &= AddSqlParam("Electronic_model", TxtElectronic_model.Text) & "," & AddSqlParam("Electronic_color", TxtElectronic_color.Text) & ","
                ' Combo values are stored as the first character of the shown text. With nothing
                ' selected, as for Arcardtype after ClearText, Mid yields an empty string.
                mSql &= AddSqlParam("Electronic_other", TxtElectronic_other.Text) & "," & AddSqlParam("Electronic_status", Mid(ComboElectronic_status.Text, 1, 1)) & ","
                mSql &= AddSqlParam("Refproduct", TxtRefproduct.Text) & "," & AddSqlParam("Arcardtype", Mid(ComboArcardtype.Text, 1, 1)) & ","
                mSql &= AddSqlParam("Electronic_cost", TxtElectronic_cost.Value) & "," & AddSqlParam("Electronic_price", TxtElectronic_price.Value) & ","
                mSql &= AddSqlParam("Profit", TxtProfit.Value) & "," & AddSqlParam("Electronic_stock", Mid(ComboElectronic_stock.Text, 1, 1)) & ","
                mSql &= AddSqlParam("Electronic_locationcode", TxtElectronic_locationcode.Text) & "," & AddSqlParam("Electronic_locationdes", TxtElectronic_locationdes.Text) & ")"
            Else
                ' The serial number is added last because it appears last, in the Where clause. It
                ' is never part of the Set list, so an item's key cannot be changed through this
                ' form.
                mSql = "Update Electronic Set Electronic_code=" & AddSqlParam("Electronic_code", TxtElectronic_code.Text)
                mSql &= ",Electronic_part=" & AddSqlParam("Electronic_part", TxtElectronic_part.Text)
                mSql &= ",Electronic_brandcode=" & AddSqlParam("Electronic_brandcode", TxtElectronic_brandcode.Text)
                mSql &= ",Electronic_brand=" & AddSqlParam("Electronic_brand", TxtElectronic_brand.Text)
                mSql &= ",Electronic_model=" & AddSqlParam("Electronic_model", TxtElectronic_model.Text)
                mSql &= ",Electronic_color=" & AddSqlParam("Electronic_color", TxtElectronic_color.Text)
                mSql &= ",Electronic_other=" & AddSqlParam("Electronic_other", TxtElectronic_other.Text)
                mSql &= ",Electronic_status=" & AddSqlParam("Electronic_status", Mid(ComboElectronic_status.Text, 1, 1))
                mSql &= ",Refproduct=" & AddSqlParam("Refproduct", TxtRefproduct.Text)
                mSql &= ",Arcardtype=" & AddSqlParam("Arcardtype", Mid(ComboArcardtype.Text, 1, 1))
                mSql &= ",Electronic_cost=" & AddSqlParam("Electronic_cost", TxtElectronic_cost.Value)
                mSql &= ",Electronic_price=" & AddSqlParam("Electronic_price", TxtElectronic_price.Value)
                mSql &= ",Profit=" & AddSqlParam("Profit", TxtProfit.Value)
                mSql &= ",Electronic_stock=" & AddSqlParam("Electronic_stock", Mid(ComboElectronic_stock.Text, 1, 1))
                mSql &= ",Electronic_locationcode=" & AddSqlParam("Electronic_locationcode", TxtElectronic_locationcode.Text)
                mSql &= ",Electronic_locationdes=" & AddSqlParam("Electronic_locationdes", TxtElectronic_locationdes.Text)
                mSql &= " Where Electronic_SN=" & AddSqlParam("Electronic_SN", TxtElectronic_SN.Text)
            End If
            RunSql(mSql)
            SaveLog(mMode)
            myTr.Commit()
            myConn.Close()
            ' myClearText is a shared setting. When it is not "Y", the saved values stay on screen
            ' after a successful write.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' This runs after success, refusal and failure alike, so every edit attempt leaves the
            ' title in Add mode.
            If mMode = "E" Then Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub DeleteData()
        ' The delete first confirms inside the transaction that the serial number exists, then
        ' logs "D" and commits. The title returns to Add whatever the outcome.
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtElectronic_SN.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            OpenConn()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            RunSql("Select * From Electronic Where Electronic_SN=" & AddSqlParam("Electronic_SN", TxtElectronic_SN.Text), True)
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            RunSql("Delete From Electronic Where Electronic_SN=" & AddSqlParam("Electronic_SN", TxtElectronic_SN.Text))
            SaveLog("D")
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
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        TxtElectronic_SN.Text = ""
        TxtElectronic_code.Text = ""
        TxtElectronic_part.Text = ""
        TxtElectronic_brandcode.Text = ""
        TxtElectronic_brand.Text = ""
        TxtElectronic_model.Text = ""
        TxtElectronic_color.Text = ""
        TxtElectronic_other.Text = ""
        ComboElectronic_status.SelectedIndex = 0
        TxtRefproduct.Text = ""
        ' Index -1 leaves no card type selected, which WriteData stores as an empty string.
        ComboArcardtype.SelectedIndex = -1
        TxtElectronic_cost.Value = 0
        TxtElectronic_price.Value = 0
        TxtProfit.Value = 0
        ' ShowElectronic selects index 0 for a stored stock value of "Y" and index 1 for any other
        ' value, so a cleared form starts on the non-"Y" entry.
        ComboElectronic_stock.SelectedIndex = 1
        TxtElectronic_locationcode.Text = ""
        TxtElectronic_locationdes.Text = ""
        TxtElectronic_SN.Focus()
    End Sub

    Private Sub BtnSeekElectronic_SN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekElectronic_SN.Click
        ' The seek dialog returns the chosen serial number in the shared myFormParameterStrA. A
        ' blank value means nothing was picked, and the form is left as it was.
        Dim FRM = New Frm_seekelectronic
        FRM.Location = New Point(129, 101)
        FRM.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowElectronic(myFormParameterStrA)
        TxtElectronic_SN.Focus()
    End Sub

    Private Sub TxtElectronic_SN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtElectronic_SN.Leave
        ' Leaving the serial box with text in it looks the item up. A number that is not on file
        ' leaves the fields and the title as they are.
        If TxtElectronic_SN.Text.Length > 0 Then Call ShowElectronic(TxtElectronic_SN.Text)
    End Sub

    Private Sub ShowElectronic(ByVal SeekCode As String)
        Try
            OpenConn()
            RunSql("Select * From Electronic Where Electronic_SN=" & AddSqlParam("Electronic_SN", SeekCode), True)
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' A found row switches the title to Edit, so the next save updates this item
                ' instead of inserting it.
                Me.Text = SetMode(mFormtext, "Edit")
                TxtElectronic_SN.Text = mySqldr.Item("Electronic_SN")
                TxtElectronic_code.Text = mySqldr.Item("Electronic_code")
                TxtElectronic_part.Text = mySqldr.Item("Electronic_part")
                TxtElectronic_brandcode.Text = mySqldr.Item("Electronic_brandcode")
                TxtElectronic_brand.Text = mySqldr.Item("Electronic_brand")
                TxtElectronic_model.Text = mySqldr.Item("Electronic_model")
                TxtElectronic_color.Text = mySqldr.Item("Electronic_color")
                TxtElectronic_other.Text = mySqldr.Item("Electronic_other")
                ' Stored codes are read with Val and shifted to a zero-based index, so a stored
                ' "2" selects item 1. Card type works the same way: an empty stored value gives
                ' Val 0 and index -1, which means no selection.
                ComboElectronic_status.SelectedIndex = Val(mySqldr.Item("Electronic_status")) - 1
                TxtRefproduct.Text = mySqldr.Item("Refproduct")
                ComboArcardtype.SelectedIndex = Val(mySqldr.Item("Arcardtype")) - 1
                TxtElectronic_cost.Value = mySqldr.Item("Electronic_cost")
                TxtElectronic_price.Value = mySqldr.Item("Electronic_price")
                TxtProfit.Value = mySqldr.Item("Profit")
                ' Stock is a yes/no flag: "Y" selects item 0 and anything else selects item 1.
                ComboElectronic_stock.SelectedIndex = If(mySqldr.Item("Electronic_stock") = "Y", 0, 1)
                TxtElectronic_locationcode.Text = mySqldr.Item("Electronic_locationcode")
                TxtElectronic_locationdes.Text = mySqldr.Item("Electronic_locationdes")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ' Part, brand and location: a code typed or picked in its look-up brings its description.
    Private Sub ShowCode(ByVal mTable As String, ByVal mCodeField As String, ByVal mDesField As String, ByVal SeekCode As String, ByVal TxtCode As TextBox, ByVal TxtDes As TextBox)
        Try
            OpenConn()
            ' Only the code value is a parameter. The table and column names are spliced into the
            ' SQL text, so callers pass only fixed names like those below. When no row matches,
            ' both boxes keep what they held.
            RunSql("Select * From " & mTable & " Where " & mCodeField & "=" & AddSqlParam("SeekCode", SeekCode), True)
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtCode.Text = mySqldr.Item(mCodeField)
                TxtDes.Text = mySqldr.Item(mDesField)
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each look-up button and each Leave handler below pairs a table with its code and description
    ''' columns. For locations, Locationcode is both the table and its code column.
    ''' </summary>
    Private Sub BtnSeekElectronic_code_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekElectronic_code.Click
        Dim FRM = New Frm_seekelectronicpart
        FRM.Location = New Point(129, 101)
        FRM.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then ShowCode("Electronic_part", "Electronic_code", "Electronic_part", myFormParameterStrA, TxtElectronic_code, TxtElectronic_part)
        TxtElectronic_code.Focus()
    End Sub

    Private Sub TxtElectronic_code_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtElectronic_code.Leave
        If TxtElectronic_code.Text.Length > 0 Then ShowCode("Electronic_part", "Electronic_code", "Electronic_part", TxtElectronic_code.Text, TxtElectronic_code, TxtElectronic_part)
    End Sub

    Private Sub BtnSeekElectronic_brandcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekElectronic_brandcode.Click
        Dim FRM = New Frm_seekelectronicbrand
        FRM.Location = New Point(129, 101)
        FRM.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then ShowCode("Electronic_brand", "Electronic_brandcode", "Electronic_brand", myFormParameterStrA, TxtElectronic_brandcode, TxtElectronic_brand)
        TxtElectronic_brandcode.Focus()
    End Sub

    Private Sub TxtElectronic_brandcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtElectronic_brandcode.Leave
        If TxtElectronic_brandcode.Text.Length > 0 Then ShowCode("Electronic_brand", "Electronic_brandcode", "Electronic_brand", TxtElectronic_brandcode.Text, TxtElectronic_brandcode, TxtElectronic_brand)
    End Sub

    Private Sub BtnSeekElectronic_locationcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekElectronic_locationcode.Click
        Dim FRM = New Frm_seeklocationcode
        FRM.Location = New Point(129, 101)
        FRM.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then ShowCode("Locationcode", "Locationcode", "Locationdes", myFormParameterStrA, TxtElectronic_locationcode, TxtElectronic_locationdes)
        TxtElectronic_locationcode.Focus()
    End Sub

    Private Sub TxtElectronic_locationcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtElectronic_locationcode.Leave
        If TxtElectronic_locationcode.Text.Length > 0 Then ShowCode("Locationcode", "Locationcode", "Locationdes", TxtElectronic_locationcode.Text, TxtElectronic_locationcode, TxtElectronic_locationdes)
    End Sub

    ' Profit is price minus cost, as in Frm_other.
    Private Sub TxtElectronic_cost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtElectronic_cost.Leave, TxtElectronic_price.Leave
        ' This one handler serves both the cost and the price Leave events. Profit changes only
        ' here, so the value saved is the one from the last time either box lost focus. For
        ' example, price 1500 and cost 1200 give 300.
        TxtProfit.Value = TxtElectronic_price.Value - TxtElectronic_cost.Value
    End Sub

    Private Sub PrintData(ByVal mChkprintdata As String)
        ' "P" shows the report and needs print rights. Any other value, which the form passes as
        ' "D", opens the report designer and needs design rights.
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
            ' The query goes through a data adapter instead of RunSql, so its parameter has to be
            ' cleared by hand after Fill.
            myCmd.CommandText = "Select * From Electronic Where Electronic_SN=" & AddSqlParam("Electronic_SN", TxtElectronic_SN.Text)
            myCmd.Connection = myConn
            Select Case myDatabasetype
                ' The adapter type must match the provider of myCmd, so the command is cast for
                ' each database type.
                Case 0 : myAdapter = New OleDbDataAdapter(CType(myCmd, OleDbCommand))
                Case 1 : myAdapter = New SqlDataAdapter(CType(myCmd, SqlCommand))
                Case 2 : myAdapter = New MySqlDataAdapter(CType(myCmd, MySqlCommand))
            End Select
            myAdapter.Fill(myDs, "Electronic")
            myCmd.Parameters.Clear()
            ' Only printing requires the item to exist. The designer opens even with an empty
            ' table, so the layout can still be edited.
            If mChkprintdata = "P" And myDs.Tables("Electronic").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(myReportPath & "\Rep_electronic.mrt")
            myReport.Compile()
            ' After Compile, the report variables are filled from the shared company settings and
            ' the signed-in user's name.
            myReport("Companyname") = myCompanyName
            myReport("Companyaddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            myReport.RegData(myDs)
            If mChkprintdata = "P" Then myReport.Show() Else myReport.Design()
            ' The log entry is written after the report is shown or designed, with "P" for print
            ' and "S" for design, in its own short transaction. OpenConn left myTr empty until
            ' this point.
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
