' Loads the company settings row and the fine-formula row into this form, lets the user edit them,
' and writes both back in one transaction. On load the language file is applied first, then the
' user's permissions, then the Company row and finally the Fineformula row, whose three fine
' values overwrite the ones just read from Company. Every database method builds a fresh shared
' myConn and myCmd for the backend chosen by myDatabasetype, opens, runs its SQL and closes.
' AddSqlParam attaches parameters to whatever myCmd currently is, so it must run after that
' command is created. After a successful save the global my* settings are refreshed and the main
' form's ribbon colour is changed.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class Frm_company
    ''' <summary>
    ''' Permission flags start as "Y" and are overwritten only when CleckPermission finds a
    ''' Permission row; with no row the user keeps full rights.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Filled after SetLanguage has run, so it holds the translated caption rather than the
    ''' designer one.
    ''' </summary>
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Default message texts; SetLanguage replaces any of them for which the language file has a
    ''' MSG line. mErrorMsg is used as a prefix placed before exception messages.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    Private Sub Frm_company_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, Me.TabControl)
        '== Set Language Caption ==
        SetLanguage()
        ' SetLanguage must run before this line so the stored caption is the translated one.
        mFormtext = Me.Text
        '== Cleck User Permission ==
        CleckPermission()
        '== แสดงรายละเอียดข้อมูลบริษัท ==
        ShowCompany()
        '== แสดงรายละเอียดข้อมูลอัตราค่าปรับ ==
        ShowFineformula()
    End Sub
    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the startup folder. Each line is comma-separated,
    ''' and its first field is a tag that picks which helper applies the rest of the line. If the
    ''' file is absent, the designer texts and default messages stay as they are.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(mFile) Then
            Exit Sub
        End If

        Using objReader As StreamReader = File.OpenText(mFile)
            Dim mLineIn As String = objReader.ReadLine()
            Dim aryData() As String
            Dim mFlag As String
            ' The combo lists are emptied only once the file exists, so a missing file leaves the
            ' designer items in place.
            ComboClearText.Items.Clear()
            ComboFinetype.Items.Clear()
            ComboFormcolor.Items.Clear()
            ComboRunningdigit.Items.Clear()
            ComboRunningdoc.Items.Clear()
            ComboSeekauto.Items.Clear()
            ComboSettax.Items.Clear()

            While Not mLineIn Is Nothing
                aryData = Split(mLineIn, ",")
                mFlag = Trim(aryData(0))
                If mFlag = "LAB" Or mFlag = "BTN" Or mFlag = "CHB" Or mFlag = "TOT" Or mFlag = "GRB" Or mFlag = "TAB" Then
                    ShowLangText(Me, Me.TabControl, Me.ToolTip, aryData)
                End If
                If mFlag = "RBT" Then ShowLangRadio(Me, Me.TabControl, aryData)
                If mFlag = "CMB" Then ShowLangCombo(Me, Me.TabControl, aryData)
                If mFlag = "FRM" Then ShowLangForm(Me, aryData)
                If mFlag = "TST" Or mFlag = "TSP" Then ShowLangToolStrip(Me, aryData)
                ' For MSG lines the second field picks which message variable is replaced, for
                ' example "MSG,DEL,..." sets mDeleteMsg.
                If mFlag = "MSG" Then
                    If aryData(1) = "ADD" Then mAddMsg = ShowLangMSG(aryData(1), aryData)
                    If aryData(1) = "EDT" Then mEditMsg = ShowLangMSG(aryData(1), aryData)
                    If aryData(1) = "DEL" Then mDeleteMsg = ShowLangMSG(aryData(1), aryData)
                    If aryData(1) = "WAN" Then mWarningMsg = ShowLangMSG(aryData(1), aryData)
                    If aryData(1) = "DUP" Then mDupMsg = ShowLangMSG(aryData(1), aryData)
                    If aryData(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(aryData(1), aryData)
                    If aryData(1) = "ERR" Then mErrorMsg = ShowLangMSG(aryData(1), aryData)
                End If
                mLineIn = objReader.ReadLine()
                ' Reading stops at the first blank or whitespace-only line. At end of file
                ' ReadLine returns Nothing, and VB's Trim turns that into "", so the loop also
                ' ends there.
                If Trim(mLineIn).Length = 0 Then Exit While
            End While
            objReader.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab to move back. F2
    ''' saves, F9 closes and F12 passes the caption through SwitchMode. Ctrl+L opens the language
    ''' editor for this form unless myVersion is "SS".
    ''' </summary>
    Private Sub Frm_company_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                ' The form name is handed to Frm_language through this shared variable before the
                ' dialog opens.
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled; KeyDown has already turned Enter into a Tab.
        If Asc(e.KeyChar) = Keys.Enter Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Reads the Permission row for the current user and this form's name. Values are upper-cased,
    ''' so "y" and "n" compare the same as "Y" and "N". Saving is disabled only when both add and
    ''' edit are "N".
    ''' </summary>
    Private Sub CleckPermission()
        ' For a myDatabasetype other than 0, 1 or 2, no new objects are made and the previous
        ' myConn and myCmd are reused.
        Select Case myDatabasetype
            Case 0 'ms access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1 'ms sql
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 'mysql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Dim mFormname As String = Me.Name
        Dim mdr As OleDbDataReader
        Dim msdr As SqlDataReader
        Dim mmydr As MySql.Data.MySqlClient.MySqlDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' AddSqlParam registers each value on myCmd before CommandText is set, and the two
            ' parameters are added in the same order as their placeholders appear.
            mSql = "Select * From Permission Where Usercode=" & AddSqlParam("Usercode", myUserCode) & " "
            mSql += "And Formname=" & AddSqlParam("Formname", mFormname)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first returned row is used. HasRows reports whether the query returned
            ' anything, regardless of whether Read was called first.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates a parameter named "@" plus mName on the current myCmd and returns the placeholder to
    ''' splice into the SQL. For Access (type 0) it returns "?", which OleDb binds by position, so
    ''' call order must match text order. For example, Usercode then Formname gives "Usercode=? And
    ''' Formname=?". Parameters pile up on myCmd until Parameters.Clear is called.
    ''' </summary>
    Private Function AddSqlParam(ByVal mName As String, ByVal mValue As Object) As String
        Dim mParam As Object = myCmd.CreateParameter()
        mParam.ParameterName = "@" & mName
        mParam.Value = mValue
        myCmd.Parameters.Add(mParam)
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function

    Private Sub ToolStripSaveData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' Asks for confirmation, then updates Company and Fineformula inside one transaction and, on
    ''' commit, copies the edited values into the global settings.
    ''' </summary>
    Private Sub SaveData()
        ' SaveData exits only when both Canadd and Canedit are "N", the same rule that
        ' disables the save button.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Select Case myDatabasetype
            Case 0 'ms access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1 'ms sql
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 'mysql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Dim mdr As OleDbDataReader
        Dim mtr As OleDbTransaction
        Dim msdr As SqlDataReader
        Dim mstr As SqlTransaction
        Dim mmydr As MySql.Data.MySqlClient.MySqlDataReader
        Dim mmytr As MySql.Data.MySqlClient.MySqlTransaction
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Both UPDATEs run under this transaction, so either both tables change or, through
            ' the Catch, neither does.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '------- Update Company -----------------
            mSql = "Update Company Set "
            mSql += "Companyname=" & AddSqlParam("Companyname", TxtCompanyname.Text) & ","
            mSql += "CompanySname=" & AddSqlParam("CompanySname", TxtCompanySname.Text) & ","
            mSql += "Companybranchcode=" & AddSqlParam("Companybranchcode", TxtCompanybranchcode.Text) & ","
            mSql += "Companyaddr1=" & AddSqlParam("Companyaddr1", TxtCompanyaddr1.Text) & ","
            mSql += "Companyaddr2=" & AddSqlParam("Companyaddr2", TxtCompanyaddr2.Text) & ","
            mSql += "Companytel=" & AddSqlParam("Companytel", TxtCompanytel.Text) & ","
            mSql += "Companyfax=" & AddSqlParam("Companyfax", TxtCompanyfax.Text) & ","
            mSql += "Companymail=" & AddSqlParam("Companymail", TxtCompanymail.Text) & ","
            mSql += "Companyweb=" & AddSqlParam("Companyweb", TxtCompanyweb.Text) & ","
            mSql += "Companytax=" & AddSqlParam("Companytax", TxtCompanytax.Text) & ","
            mSql += "Companyreg=" & AddSqlParam("Companyreg", TxtCompanyreg.Text) & ","
            ' Each combo setting stores only the first character of the selected text. For
            ' example, an item whose text begins with "1" stores "1".
            mSql += "Settax='" & Mid(ComboSettax.Text, 1, 1) & "',"
            mSql += "Taxrate=" & TxtTaxrate.Value & ","
            mSql += "Runningdoc='" & Mid(ComboRunningdoc.Text, 1, 1) & "',"
            ' CDec throws if the first character is not a digit, which sends control to the Catch
            ' and rolls the transaction back.
            mSql += "Runningdigit='" & CDec(Mid(ComboRunningdigit.Text, 1, 1)) & "',"
            mSql += "ClearText='" & Mid(ComboClearText.Text, 1, 1) & "',"
            mSql += "Formcolor ='" & Mid(ComboFormcolor.Text, 1, 1) & "', "
            mSql += "Seekauto ='" & Mid(ComboSeekauto.Text, 1, 1) & "', "
            mSql += "Logclear =" & TxtLogclear.Value & ","
            mSql += "Dayadj =" & TxtDayadj.Value & ","
            mSql += "Finetype ='" & Mid(ComboFinetype.Text, 1, 1) & "',"
            mSql += "Finetype1 =" & TxtFinetype1.Value & ","
            mSql += "Finetype2 =" & TxtFinetype2.Value & ","
            ' The statement has no WHERE clause, so every row of Company receives these values.
            mSql += "Finetype3 =" & TxtFinetype3.Value & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' Clears the Company parameters so they are not carried into the Fineformula command,
            ' which uses none.
            myCmd.Parameters.Clear()
            '------- Update Fineformula -----------------
            mSql = "Update Fineformula Set "
            ' Fineformula gets the same three values just written to Company's Finetype1–3
            ' columns, keeping both tables equal.
            mSql += "Finetype1=" & TxtFinetype1.Value & ","
            mSql += "Finetype2=" & TxtFinetype2.Value & ","
            mSql += "Finetype3=" & TxtFinetype3.Value & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' The commit comes before the globals are assigned, so the globals change only after
            ' both updates succeed.
            myTr.Commit()
            '-- กำหนดตัวแปรให้กับฟอร์มแม่ทราบ --
            myCompanyName = TxtCompanyname.Text
            myCompanySName = TxtCompanySname.Text
            myCompanyBranchcode = TxtCompanybranchcode.Text
            myCompanyAddr1 = TxtCompanyaddr1.Text
            myCompanyAddr2 = TxtCompanyaddr2.Text
            myCompanyTel = TxtCompanytel.Text
            myCompanyFax = TxtCompanyfax.Text
            myCompanyTax = TxtCompanytax.Text
            myCompanyReg = TxtCompanyreg.Text
            myCompanyMail = TxtCompanymail.Text
            myCompanyWeb = TxtCompanyweb.Text
            ' The global codes keep the same one-character form that was written to the database.
            mySetTax = Mid(ComboSettax.Text, 1, 1)
            myTaxrate = TxtTaxrate.Value
            myRunDoc = Mid(ComboRunningdoc.Text, 1, 1)
            myRunDigit = Mid(ComboRunningdigit.Text, 1, 1)
            myClearText = Mid(ComboClearText.Text, 1, 1)
            myFormcolor = Mid(ComboFormcolor.Text, 1, 1)
            mySeekauto = Mid(ComboSeekauto.Text, 1, 1)
            myLogclear = TxtLogclear.Value
            myDayadj = TxtDayadj.Value
            myFinetype = Mid(ComboFinetype.Text, 1, 1)

            '------------- Fix Form color on runtime ---------------------
            If myFormcolor = "1" Then Frm_main.MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Black
            ' Together with the Black case above, "1", "2" and "3" pick Black, Silver and Blue;
            ' any other value leaves the ribbon as it was.
            If myFormcolor = "2" Then Frm_main.MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Silver
            If myFormcolor = "3" Then Frm_main.MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Blue

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                ' If the failure happened before BeginTransaction, myTr does not belong to this
                ' connection and Rollback may throw. The empty Catch keeps that from adding a
                ' second error after the one already shown.
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' The connection is closed on success and on failure alike.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the first Company row into the controls. A DBNull or an unconvertible value throws
    ''' partway through, which leaves the remaining controls unchanged and shows mErrorMsg.
    ''' </summary>
    Private Sub ShowCompany()
        Select Case myDatabasetype
            Case 0 'ms access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1 'ms sql
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 'mysql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Dim mdr As OleDbDataReader
        Dim msdr As SqlDataReader
        Dim mmydr As MySql.Data.MySqlClient.MySqlDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Company "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtCompanyname.Text = mySqldr.Item("Companyname")
                TxtCompanySname.Text = mySqldr.Item("CompanySname")
                TxtCompanybranchcode.Text = mySqldr.Item("Companybranchcode")
                TxtCompanyaddr1.Text = mySqldr.Item("Companyaddr1")
                TxtCompanyaddr2.Text = mySqldr.Item("Companyaddr2")
                TxtCompanytel.Text = mySqldr.Item("Companytel")
                TxtCompanyfax.Text = mySqldr.Item("Companyfax")
                TxtCompanymail.Text = mySqldr.Item("Companymail")
                TxtCompanyweb.Text = mySqldr.Item("Companyweb")
                TxtCompanytax.Text = mySqldr.Item("Companytax")
                TxtCompanyreg.Text = mySqldr.Item("Companyreg")
                ' Settax is stored one-based, so a stored "1" selects index 0.
                ComboSettax.SelectedIndex = CInt(mySqldr.Item("Settax")) - 1
                TxtTaxrate.Value = mySqldr.Item("Taxrate")
                ComboRunningdoc.Text = mySqldr.Item("Runningdoc")
                ComboRunningdigit.Text = mySqldr.Item("Runningdigit")
                ComboClearText.Text = mySqldr.Item("ClearText")
                ' Formcolor and Seekauto map to fixed positions, which assumes that order of combo
                ' items; any other stored value leaves the selection unchanged.
                If mySqldr.Item("Formcolor") = "1" Then ComboFormcolor.SelectedIndex = 0
                If mySqldr.Item("Formcolor") = "2" Then ComboFormcolor.SelectedIndex = 1
                If mySqldr.Item("Formcolor") = "3" Then ComboFormcolor.SelectedIndex = 2
                If mySqldr.Item("Seekauto") = "Y" Then ComboSeekauto.SelectedIndex = 0
                If mySqldr.Item("Seekauto") = "N" Then ComboSeekauto.SelectedIndex = 1
                TxtLogclear.Value = mySqldr.Item("Logclear")
                TxtDayadj.Value = mySqldr.Item("Dayadj")
                ' Finetype is used directly as a zero-based index, so a stored 0 selects the first
                ' item.
                ComboFinetype.SelectedIndex = mySqldr.Item("Finetype")
                TxtFinetype1.Value = mySqldr.Item("Finetype1")
                TxtFinetype2.Value = mySqldr.Item("Finetype2")
                TxtFinetype3.Value = mySqldr.Item("Finetype3")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs after ShowCompany, so the Finetype1–3 values from Fineformula replace those loaded from
    ''' Company.
    ''' </summary>
    Private Sub ShowFineformula()
        Select Case myDatabasetype
            Case 0 'ms access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1 'ms sql
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 'mysql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Dim mdr As OleDbDataReader
        Dim msdr As SqlDataReader
        Dim mmydr As MySql.Data.MySqlClient.MySqlDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Fineformula "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtFinetype1.Value = mySqldr.Item("Finetype1")
                TxtFinetype2.Value = mySqldr.Item("Finetype2")
                TxtFinetype3.Value = mySqldr.Item("Finetype3")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form the same way F9 does.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
