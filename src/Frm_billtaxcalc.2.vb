Partial Public Class Frm_billtaxcalc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keyboard shortcuts for the whole form. Enter and Down move focus forward with a simulated
    ''' Tab, and Up moves it back with Shift+Tab. F2 saves, F4 clears, F5 and F6 call PrintData with
    ''' "P" and "D", F9 closes the form, and F12 swaps the title through SwitchMode.
    ''' </summary>
    Private Sub Frm_billtaxcalc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

            If e.KeyCode = Keys.Enter Then
                SendKeys.SendWait("{Tab}")
            ElseIf e.KeyCode = Keys.Down Then
                SendKeys.SendWait("{Tab}")
            ElseIf e.KeyCode = Keys.Up Then
                SendKeys.SendWait("+{Tab}")
            End If

            If e.KeyCode = Keys.F2 Then
                SaveData()
            End If
            If e.KeyCode = Keys.F4 Then
                ClearText()
            End If
            If e.KeyCode = Keys.F5 Then
                PrintData("P")
            End If
            If e.KeyCode = Keys.F6 Then
                PrintData("D")
            End If
            If e.KeyCode = Keys.F9 Then
                Me.Close()
            End If
            If e.KeyCode = Keys.F12 Then
                Me.Text = SwitchMode(Me.Text)
            End If

            ' Ctrl+L opens the language dialog. It is skipped when myVersion is "SS".
            If e.Control And e.KeyCode = Keys.L Then

                If myVersion = "SS" Then Exit Sub

                ' The form's name goes into the shared myFormParameterStrA before the modal
                ' Frm_language dialog opens at a fixed position.
                myFormParameterStrA = Me.Name
                Dim d = New Frm_language
                d.Location = New Point(129, 101)
                d.ShowDialog()
            End If
    End Sub

    ''' <summary>
    ''' Marking the carriage return as handled stops it reaching the focused control, because
    ''' KeyDown has already turned Enter into a Tab.
    ''' </summary>
    Private Sub Frm_billtaxcalc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

            If e.KeyChar = ChrW(13) Then
                e.Handled = True
            End If

    End Sub

    ''' <summary>
    ''' Setup runs in this order: build the language file from the controls, apply it, capture the
    ''' title, check permissions, then clear and load today's data.
    ''' </summary>
    Private Sub Frm_billtaxcalc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

            CreateLanguageFileWithGrid(Me, Me.TabControl, Me.GridControl)
            SetLanguage()

            ' The title is captured after SetLanguage, so the translated text becomes the base
            ' that SetMode and SwitchMode decorate.
            mFormtext = Me.Text
            Me.ProgressBar.Value = 0
            CleckPermission()
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the startup folder, one comma-separated entry per
    ''' line. The first field picks the helper that applies the entry, and MSG entries store message
    ''' texts keyed by their second field. If the file is missing, nothing changes, and RpPaytype
    ''' keeps its items.
    ''' </summary>
    Private Sub SetLanguage()
        Dim aPath As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        Dim fs As System.IO.FileInfo = New System.IO.FileInfo(aPath)

        If Not fs.Exists Then Exit Sub

        ' The pay-type list is emptied only when a language file exists, so GRDRP entries rebuild
        ' it from scratch.
        Me.RpPaytype.Items.Clear()
        Using SR As System.IO.StreamReader = System.IO.File.OpenText(aPath)
            Dim s As String
            s = SR.ReadLine
            While Not s Is Nothing
                ' For a line like "MSG,ADD,…", sa(0) is "MSG" and sa(1) is "ADD". An MSG line must
                ' have at least two fields, or reading sa(1) throws.
                Dim sa = Split(s, ",")
                Dim part As String = Trim(sa(0))
                If part = "LAB" Or part = "BTN" Or part = "CHB" Or part = "TOT" Or part = "GRB" Or part = "TAB" Then
                    ShowLangText(Me, Me.TabControl, Me.ToolTip, sa)
                End If
                If part = "RBT" Then
                    ShowLangRadio(Me, Me.TabControl, sa)
                End If
                If part = "CMB" Then
                    ShowLangCombo(Me, Me.TabControl, sa)
                End If
                If part = "FRM" Then
                    ShowLangForm(Me, sa)
                End If
                If part = "TST" Or part = "TSP" Then
                    ShowLangToolStrip(Me, sa)
                End If
                If part = "GRD" Then
                    ShowLangGrid(Me, Me.GridView, sa)
                End If
                If part = "GRDD" Then
                    ShowLangGrid(Me, Me.GridViewDetail, sa)
                End If
                If part = "GRDRP" Then
                    ShowLangRpComboEdit(Me, Me.RpPaytype, sa)
                End If
                If part = "MSG" Then
                    If sa(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(sa(1), sa)
                    End If
                    If sa(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(sa(1), sa)
                    End If
                    If sa(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(sa(1), sa)
                    End If
                    If sa(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(sa(1), sa)
                    End If
                    If sa(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(sa(1), sa)
                    End If
                    If sa(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(sa(1), sa)
                    End If
                    If sa(1) = "WAN3" Then
                        mWarningMsg3 = ShowLangMSG(sa(1), sa)
                    End If
                    If sa(1) = "DES1" Then
                        mPartdes = ShowLangMSG(sa(1), sa)
                    End If
                    If sa(1) = "DES2" Then
                        mPartbegin = ShowLangMSG(sa(1), sa)
                    End If
                    If sa(1) = "DES3" Then
                        mPartend = ShowLangMSG(sa(1), sa)
                    End If
                    If sa(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(sa(1), sa)
                    End If
                    If sa(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(sa(1), sa)
                    End If
                    If sa(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(sa(1), sa)
                    End If
                End If

                s = SR.ReadLine
                ' Trim turns the Nothing returned at end of file into "", so the loop ends there.
                ' It also ends at the first blank line, and any lines after a blank line are never
                ' read.
                If Trim(s).Length = 0 Then Exit While
            End While
            SR.Close()
        End Using

    End Sub
    ''' <summary>
    ''' Builds a connection and command for the configured provider: 0 OleDb, 1 SQL Server, 2 MySQL.
    ''' It reads the Permission row for the current user and this form, then disables toolbar
    ''' buttons whose flag is "N". If there is no row, the flags keep their earlier values and every
    ''' button stays enabled.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mSql As String = ""
        Dim mForm = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds "?" markers by position, so the two parameters must be added in the
            ' order Usercode then Formname. The names only matter for the other two providers.
            Dim mP1 As String = If(myDatabasetype = 0, "?", "@Usercode")
            Dim mP2 As String = If(myDatabasetype = 0, "?", "@Formname")
            mSql = "Select * From Permission Where Usercode=" & mP1 & " "
            mSql += "And Formname=" & mP2
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                Dim mParam = .CreateParameter()
                mParam.ParameterName = "@Usercode"
                ' Concatenating with "" turns a Nothing value into an empty string, so the
                ' parameter never carries a null.
                mParam.Value = "" & myUserCode
                .Parameters.Add(mParam)
                mParam = .CreateParameter()
                mParam.ParameterName = "@Formname"
                mParam.Value = "" & mForm
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With

            ' Only the first returned row is read. HasRows tells whether any row matched.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr("Canopen").ToString.ToUpper
                mCanadd = mySqldr("Canadd").ToString.ToUpper
                mCanedit = mySqldr("Canedit").ToString.ToUpper
                mCandelete = mySqldr("Candelete").ToString.ToUpper
                mCanprint = mySqldr("Canprint").ToString.ToUpper
                mCandesign = mySqldr("Candesign").ToString.ToUpper

                ' Save stays enabled if either adding or editing is allowed. For example, Canadd
                ' "Y" with Canedit "N" leaves it on.
                If mCanadd = "N" And mCanedit = "N" Then
                    ToolStripSave.Enabled = False
                End If
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If

                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()

        Catch ex As Exception
            ' Errors are shown with the translated mErrorMsg as a prefix.
            MessageBox.Show(mErrorMsg & ex.Message, "Message",
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Resets the form to Add mode with today's date and zeroed totals, then reloads both grids for
    ''' that date. mChkLoop is set False at the start and True at the end.
    ''' </summary>
    Private Sub ClearText()
        mChkLoop = False
        ' SetMode builds the title from the captured base text, so repeated clears do not stack
        ' mode labels.
        Me.Text = SetMode(mFormtext, "Add")

        ' The date must be set before SetTempHead, which queries by TxtDays.
        Me.TxtDays.DateTime = Now
        Me.TxtTotalpay.Value = 0
        Me.TxtTotalreduce.Value = 0
        Me.TxtReduceclose.Value = 0
        Me.TxtTotalamount.Value = 0
        Me.TxtTotaltrade.Value = 0
        Me.TxtTotaltax.Value = 0
        Me.TxtTotalall.Value = 0
        Me.ProgressBar.Value = 0

        ' SetTempHead's Finally sets mChkLoop back to True, so the flag is already True while
        ' SetTempDetail runs.
        Call SetTempHead()
        Call SetTempDetail()

        mChkLoop = True
    End Sub
    ''' <summary>
    ''' Opens a fresh connection for the configured provider and fills two grids for the date in
    ''' TxtDays. Header rows come from Billtaxhead, and detail rows come from View_billtax. The
    ''' adapter is rebuilt for each query because the provider decides the adapter and command
    ''' types.
    ''' </summary>
    Private Sub SetTempHead()
        Dim mSql As String = ""

        mChkLoop = False
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            Me.ProgressBar.Value = 0
            ' The date is put into the SQL text as formatted by SeekDate rather than passed as a
            ' parameter, so SeekDate must produce literal syntax the provider accepts.
            mSql = "Select * From Billtaxhead  Where (Docno='XXXBlankXXX' Or Days=" & SeekDate(Me.TxtDays.DateTime) & ") "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            Dim ds As New DataSet
            myAdapter.Fill(ds, "Billtaxhead")
            ' The grid is bound straight to the filled DataTable. The DataSet itself is local and
            ' is not kept.
            Me.GridControl.DataSource = ds.Tables("Billtaxhead")

            mSql = "Select * From View_billtax  Where (Docno='XXXBlankXXX' Or Days=" & SeekDate(Me.TxtDays.DateTime) & ") "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            ' Unlike the header DataSet, the detail DataSet is stored in the dsDetail field, so
            ' its rows stay reachable from other members of the class.
            dsDetail = New DataSet
            myAdapter.Fill(dsDetail, "Billtaxdetail")
            ' The view's rows are loaded under the table name "Billtaxdetail", and that is the
            ' name the grid binding looks up.
            Me.GridControlDetail.DataSource = dsDetail.Tables("Billtaxdetail")

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message",
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs on both success and failure. Closing an already closed ADO.NET connection does
            ' nothing, so the second Close is harmless.
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub

End Class
