Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class Frm_docno
    '----------------- Permission Ability for Current User
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    '--------------------------------------------------
    Dim mFormtext As String = ""
    '------------------ Language Variable ------------------
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Load runs its steps in order: language setup first, so Me.Text is already translated when
    ''' mFormtext copies it. CleckPermission comes before ShowDocno so the Save button's state is
    ''' settled before the fields are filled.
    ''' </summary>
    Private Sub Frm_docno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call myModule.CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ShowDocno()
    End Sub
    Private Sub SetLanguage()
        ' The language file sits in a Language folder under the startup path and is named after
        ' the form with an .ns extension. When it is absent the method returns and all the
        ' defaults stay.
        Dim LanguageFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(LanguageFile) Then Return
        Using reader As StreamReader = File.OpenText(LanguageFile)
            ' Each line is comma-separated. The first field is a tag that picks which myModule
            ' helper receives the whole split line.
            Dim ln As String = reader.ReadLine
            Do While Not ln Is Nothing
                Dim str As String() = Split(ln, ",")
                Dim FormName As String = Trim(str(0))
                If FormName = "LAB" Or FormName = "BTN" Or FormName = "CHB" Or FormName = "TOT" Or FormName = "GRB" Or FormName = "TAB" Then
                    Call myModule.ShowLangText(Me, TabControl, ToolTip, str)
                End If
                If FormName = "RBT" Then
                    Call myModule.ShowLangRadio(Me, TabControl, str)
                End If
                If FormName = "CMB" Then
                    Call myModule.ShowLangCombo(Me, TabControl, str)
                End If
                If FormName = "FRM" Then
                    Call myModule.ShowLangForm(Me, str)
                End If
                If FormName = "TST" Or FormName = "TSP" Then
                    Call myModule.ShowLangToolStrip(Me, str)
                End If
                ' For MSG lines the second field chooses which message variable to replace, and
                ' codes not listed are ignored. For example, a line "MSG,DEL,..." replaces only
                ' mDeleteMsg.
                If FormName = "MSG" Then
                    '==================================================
                    If str(1) = "ADD" Then mAddMsg = myModule.ShowLangMSG(str(1), str)
                    If str(1) = "EDT" Then mEditMsg = myModule.ShowLangMSG(str(1), str)
                    If str(1) = "DEL" Then mDeleteMsg = myModule.ShowLangMSG(str(1), str)
                    If str(1) = "WAN" Then mWarningMsg = myModule.ShowLangMSG(str(1), str)
                    If str(1) = "DUP" Then mDupMsg = myModule.ShowLangMSG(str(1), str)
                    If str(1) = "NFD" Then mNotFoundMsg = myModule.ShowLangMSG(str(1), str)
                    If str(1) = "ERR" Then mErrorMsg = myModule.ShowLangMSG(str(1), str)
                End If
                '==================================================
                ln = reader.ReadLine
                ' Reading stops at the first blank line, so lines after an empty one are never
                ' applied. At end of file ReadLine gives Nothing, which Trim turns into an empty
                ' string, so this same check also ends the loop there.
                If Trim(ln).Length = 0 Then Exit Do
            Loop
            reader.Close()
        End Using
    End Sub
    Private Sub Frm_docno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down both move focus forward by sending Tab, and Up sends Shift+Tab to move
        ' back.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        ' F2 runs the same save path as the toolbar button, so the permission guard and
        ' confirmation still apply.
        If e.KeyCode = Keys.F2 Then
            Call SaveData()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            Me.Text = myModule.SwitchMode(Me.Text)
        End If
        ' Ctrl+L opens the language dialog unless myVersion is "SS". The form's name is handed
        ' over through the shared myFormParameterStrA before the dialog is shown.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim obj As New Frm_language
                obj.Location = New System.Drawing.Point(129, 101)
                obj.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_docno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking Enter as handled keeps the character from reaching the focused control, since
        ' KeyDown has already turned that key into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' AddParam creates a parameter through late binding on whichever provider command myCmd
    ''' currently is. It appends the parameter to myCmd and returns the placeholder to splice into
    ''' the SQL text, with Nothing stored as an empty string. OleDb (type 0) gets a positional "?",
    ''' so AddParam must be called in the same order the placeholders appear in the SQL. Parameters
    ''' pile up on myCmd, which is why each method builds a fresh command first.
    ''' </summary>
    Private Function AddParam(ByVal name As String, ByVal value As Object) As String
        Dim prm As Object = myCmd.CreateParameter()
        If value Is Nothing Then value = ""
        prm.ParameterName = name
        prm.Value = value
        myCmd.Parameters.Add(prm)
        If myDatabasetype = 0 Then Return "?"
        Return name
    End Function
    ''' <summary>
    ''' The provider comes from myDatabasetype: 0 is OleDb, 1 is SqlClient and 2 is MySQL. Any other
    ''' value leaves whatever myConn and myCmd were set earlier.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection : myCmd = New OleDb.OleDbCommand
            Case 1 : myConn = New SqlClient.SqlConnection : myCmd = New SqlClient.SqlCommand
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection : myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mySQL As String = ""
        Dim myname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '==================== CHECK Permission ========================================================
            mySQL = "Select * From Permission Where Usercode=" & AddParam("@Usercode", myUserCode) & " "
            mySQL &= "And Formname=" & AddParam("@Formname", myname)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. If several permission rows match, the rest are
            ' ignored.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                '----------เปิดโปรแกรมได้ เปิดอ่านอย่างเดียว ก็จะเพ่ิม หรือ แก้ไขไม่ได้
                If mCanadd = "N" And mCanedit = "N" Then
                    ToolStripSave.Enabled = False
                End If
                '-------------------------------------------------------------------
                If mCanopen = "N" Then myConn.Close()
            End If
            '======================================================================================
            myConn.Close()

        Catch ex As Exception
            ' The error box shows the localised prefix followed by the exception text, and the
            ' connection is closed so the next method starts from a closed state.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripSaveData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    ''' <summary>
    ''' The confirmation always uses mAddMsg, because this form only ever updates existing counters.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection : myCmd = New OleDb.OleDbCommand
            Case 1 : myConn = New SqlClient.SqlConnection : myCmd = New SqlClient.SqlCommand
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection : myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The single UPDATE runs inside a ReadCommitted transaction, so it is either committed
            ' whole or rolled back in the Catch.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '================== Update Docno ====================================
            mySql = "Update Docno Set "
            mySql &= "RefNodocref=" & AddParam("@RefNodocref", TxtRefNodocref.Text) & ","
            mySql &= "RefNodocrun=" & TxtRefNodocrun.Value & ","
            mySql &= "Billtempdocref=" & AddParam("@Billtempdocref", TxtBilltempdocref.Text) & ","
            mySql &= "Billtempdocrun=" & TxtBilltempdocrun.Value & ","
            mySql &= "Billrecvdocref=" & AddParam("@Billrecvdocref", TxtBillrecvdocref.Text) & ","
            mySql &= "Billrecvdocrun=" & TxtBillrecvdocrun.Value & ","
            mySql &= "Billtaxdocref=" & AddParam("@Billtaxdocref", TxtBilltaxdocref.Text) & ","
            mySql &= "Billtaxdocrun=" & TxtBilltaxdocrun.Value & ","
            mySql &= "Servicedocref=" & AddParam("@Servicedocref", TxtServicedocref.Text) & ","
            mySql &= "Servicedocrun=" & TxtServicedocrun.Value & ","
            mySql &= "Appointdocref=" & AddParam("@Appointdocref", TxtAppointdocref.Text) & ","
            mySql &= "Appointdocrun=" & TxtAppointdocrun.Value & ","
            mySql &= "Depositdocref=" & AddParam("@Depositdocref", TxtDepositdocref.Text) & ","
            mySql &= "Depositdocrun=" & TxtDepositdocrun.Value & ","
            mySql &= "Arcarddocref=" & AddParam("@Arcarddocref", TxtArcarddocref.Text) & ","
            mySql &= "Arcarddocrun=" & TxtArcarddocrun.Value & ","
            mySql &= "Loancarddocref=" & AddParam("@Loancarddocref", TxtLoancarddocref.Text) & ","
            mySql &= "Loancarddocrun=" & TxtLoancarddocrun.Value & ","
            mySql &= "Arcreditdocref=" & AddParam("@Arcreditdocref", TxtArcreditdocref.Text) & ","
            mySql &= "Arcreditdocrun=" & TxtArcreditdocrun.Value & ","
            mySql &= "Opendocref=" & AddParam("@Opendocref", TxtOpendocref.Text) & ","
            mySql &= "Opendocrun=" & TxtOpendocrun.Value & ","
            mySql &= "Recvdocref=" & AddParam("@Recvdocref", TxtRecvdocref.Text) & ","
            mySql &= "Recvdocrun=" & TxtRecvdocrun.Value & " "
            '------------------------------------------------------------------------------
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myTr.Commit()
        Catch ex As Exception
            ' On failure the error is shown and a rollback is attempted. Any exception from
            ' Rollback itself is swallowed, so the Finally block still runs.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' The connection is closed whether the update committed or failed.
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' ShowDocno loads twelve prefix/run pairs from the first row of Docno into the form's
    ''' controls, and these are the same columns SaveData writes back.
    ''' </summary>
    Private Sub ShowDocno()
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection : myCmd = New OleDb.OleDbCommand
            Case 1 : myConn = New SqlClient.SqlConnection : myCmd = New SqlClient.SqlCommand
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection : myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Docno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' When Docno is empty the controls keep their designer values. A NULL column makes its
            ' assignment throw, which jumps to the Catch and leaves the remaining controls
            ' unfilled.
            If mySqldr.HasRows = True Then
                TxtRefNodocref.Text = mySqldr.Item("RefNodocref")
                TxtRefNodocrun.Value = mySqldr.Item("RefNodocrun")
                TxtBilltempdocref.Text = mySqldr.Item("Billtempdocref")
                TxtBilltempdocrun.Value = mySqldr.Item("Billtempdocrun")
                TxtBillrecvdocref.Text = mySqldr.Item("Billrecvdocref")
                TxtBillrecvdocrun.Value = mySqldr.Item("Billrecvdocrun")
                TxtBilltaxdocref.Text = mySqldr.Item("Billtaxdocref")
                TxtBilltaxdocrun.Value = mySqldr.Item("Billtaxdocrun")
                TxtServicedocref.Text = mySqldr.Item("Servicedocref")
                TxtServicedocrun.Value = mySqldr.Item("Servicedocrun")
                TxtAppointdocref.Text = mySqldr.Item("Appointdocref")
                TxtAppointdocrun.Value = mySqldr.Item("Appointdocrun")
                TxtDepositdocref.Text = mySqldr.Item("Depositdocref")
                TxtDepositdocrun.Value = mySqldr.Item("Depositdocrun")
                TxtArcarddocref.Text = mySqldr.Item("Arcarddocref")
                TxtArcarddocrun.Value = mySqldr.Item("Arcarddocrun")
                TxtLoancarddocref.Text = mySqldr.Item("Loancarddocref")
                TxtLoancarddocrun.Value = mySqldr.Item("Loancarddocrun")
                TxtArcreditdocref.Text = mySqldr.Item("Arcreditdocref")
                TxtArcreditdocrun.Value = mySqldr.Item("Arcreditdocrun")
                TxtOpendocref.Text = mySqldr.Item("Opendocref")
                TxtOpendocrun.Value = mySqldr.Item("Opendocrun")
                TxtRecvdocref.Text = mySqldr.Item("Recvdocref")
                TxtRecvdocrun.Value = mySqldr.Item("Recvdocrun")
            End If
            ' The reader is closed before the connection.
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    '================================= Click Tool Bar ===================================================================================================
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        ' This does the same as pressing F9.
        Me.Close()
    End Sub


End Class
