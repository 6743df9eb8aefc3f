' Handles a deposit entry form. It maps keyboard shortcuts, applies captions and message texts
' from a language file, reads the current user's rights for this form from the Permission table,
' and resets the form to a blank entry. On load the language texts are applied before permissions
' are read, so mErrorMsg is ready for error dialogs. The title is saved in mFormtext before
' ClearText uses it. ClearText calls SetTemp, which binds both grids to empty query results and
' adds placeholder rows. All database work goes through the shared myConn, myCmd and myAdapter,
' built for the provider chosen by myDatabasetype.
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class Frm_deposit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns Enter and Down into a Tab and Up into Shift+Tab, so the keyboard moves focus between
    ''' fields. Function keys run the toolbar actions. Ctrl+L opens the language dialog and passes
    ''' it this form's name through myFormParameterStrA, except when myVersion is "SS". Keys pressed
    ''' inside child controls reach this handler only when the form's KeyPreview is on.
    ''' </summary>
    Private Sub Frm_deposit_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myF As New Frm_language
                myF.Location = New Point(129, 101)
                myF.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marks the Enter character as handled, so the carriage return goes no further after KeyDown
    ''' has already turned it into a Tab.
    ''' </summary>
    Private Sub Frm_deposit_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_deposit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControlDetail)
        SetLanguage()
        mFormtext = Text
        CleckPermission()
        ClearText()
    End Sub

    Private Sub SetLanguage()
        ' Reads Language\<form name>.ns under the startup folder. If the file is missing, the
        ' designer captions stay and the message fields keep their current values.
        Dim myPath As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(myPath) Then Return
        ' Empties the status list and the card-type combo, so the entries from the file replace
        ' the old ones rather than add to them.
        RpStatus.Items.Clear()
        Using mySr As StreamReader = File.OpenText(myPath)
            Dim ln As String
            ln = mySr.ReadLine
            ComboCardtype.Items.Clear()

            ' Each line is split on commas. Its first field is a type tag that picks the helper
            ' used to apply the rest of the line to labels, radios, combos, tool strips or grid
            ' columns.
            Do While Not ln Is Nothing
                Dim arrword() As String
                arrword = Split(ln, ",")
                Dim mType As String = Trim(arrword(0))
                If mType = "LAB" Or mType = "BTN" Or mType = "CHB" Or mType = "TOT" Or _
                    mType = "GRB" Or mType = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, arrword)
                End If
                If mType = "RBT" Then
                    ShowLangRadio(Me, TabControl, arrword)
                End If
                If mType = "CMB" Then
                    ShowLangCombo(Me, TabControl, arrword)
                End If
                If mType = "FRM" Then
                    ShowLangForm(Me, arrword)
                End If
                If mType = "TST" Or mType = "TSP" Then
                    ShowLangToolStrip(Me, arrword)
                End If
                If mType = "GRD" Then
                    ShowLangGrid(Me, GridViewDetail, arrword)
                End If
                If mType = "GRDRP" Then
                    ShowLangRpComboEdit(Me, RpStatus, arrword)
                End If
                If mType = "GRDR" Then
                    ShowLangGrid(Me, GridViewRef, arrword)
                End If
                ' For MSG lines, the second field picks which message field gets the text, such as
                ' ERR for mErrorMsg, which the Catch blocks below show in front of the exception
                ' text.
                If mType = "MSG" Then
                    If arrword(1) = "ADD" Then mAddMsg = ShowLangMSG(arrword(1), arrword)
                    If arrword(1) = "EDT" Then mEditMsg = ShowLangMSG(arrword(1), arrword)
                    If arrword(1) = "DEL" Then mDeleteMsg = ShowLangMSG(arrword(1), arrword)
                    If arrword(1) = "WAN" Then mWarningMsg = ShowLangMSG(arrword(1), arrword)
                    If arrword(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(arrword(1), arrword)
                    If arrword(1) = "DUP" Then mDupMsg = ShowLangMSG(arrword(1), arrword)
                    If arrword(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(arrword(1), arrword)
                    If arrword(1) = "ERR" Then mErrorMsg = ShowLangMSG(arrword(1), arrword)
                End If
                ln = mySr.ReadLine
                ' Strings.Trim returns an empty string for Nothing, so reading stops at end of
                ' file. It also stops at the first blank line, even if more lines follow it.
                If Trim(ln).Length = 0 Then Exit Do
            Loop
            mySr.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Opens a connection for the provider chosen by myDatabasetype: 0 is OleDb, 1 is SqlClient and
    ''' 2 is MySQL. Any other value keeps the previous myConn and myCmd objects.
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
        Dim mReadpermission As String = ""
        Dim mycolumn As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The user code and form name are passed as parameters, not joined into the SQL text.
            mReadpermission = "Select * From Permission Where Usercode=@Usercode "
            mReadpermission = mReadpermission & "And Formname=@Formname"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mReadpermission
                .Connection = myConn
                .Parameters.Clear()
                ' The parameters come from the command's own CreateParameter, so the same code
                ' serves whichever provider's command was created above.
                Dim prmUser As Object = .CreateParameter()
                prmUser.ParameterName = "@Usercode"
                prmUser.Value = myUserCode
                .Parameters.Add(prmUser)
                Dim prmForm As Object = .CreateParameter()
                prmForm.ParameterName = "@Formname"
                prmForm.Value = mycolumn
                .Parameters.Add(prmForm)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is used. If no row matches, the toolbar buttons stay as
            ' they are and the permission fields keep their earlier values.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The flags are upper-cased and only an exact "N" disables anything. For example,
                ' "n" counts as no, while an empty or NULL value leaves the button enabled.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays enabled while either adding or editing is allowed. It is disabled
                ' only when both flags are N.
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

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' mChkLoop is held False while the fields are reset. The form returns to Add mode with the
    ''' focus on the contract number field.
    ''' </summary>
    Private Sub ClearText()
        mChkLoop = False
        myFormParameterStrA = ""
        ' SetMode builds the title from mFormtext, which Load saves before it first calls this
        ' method.
        Text = SetMode(mFormtext, "Add")
        TxtContractno.Text = ""
        TxtIDCard.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        TxtArtel.Text = ""
        TxtPayround.Value = 0
        TxtTotalremain.Value = 0
        ' Needs at least one card type in the combo, or setting index 0 throws.
        ComboCardtype.SelectedIndex = 0
        ChkPrint.Checked = False
        ChkSelect.Checked = True
        SetTemp()
        TabControl.SelectedTab = TabPage1
        TxtContractno.Focus()
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Rebuilds both grids as empty, editable tables: 19 deposit rows and 24 reference rows, each
    ''' numbered from 1 in its Item column.
    ''' </summary>
    Private Sub SetTemp()
        mChkLoop = False
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mCommand As String = ""
        Dim myDataset As DataSet
        Dim i As Integer
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The filter on the literal 'Blank' is used to get the table's columns for binding.
            ' Any stored rows with that contract number would also appear above the added rows.
            mCommand = "Select * From Depositdetail  Where Contractno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mCommand, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mCommand, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCommand, myConn)
            End Select
            myDataset = New DataSet
            myAdapter.Fill(myDataset, "Depositdetail")
            ' Binding a fresh DataSet table drops whatever the grid showed before.
            GridControlDetail.DataSource = myDataset.Tables("Depositdetail")
            For i = 1 To 19
                With GridViewDetail
                    ' AddNewRow focuses the new row, so each SetFocusedRowCellValue that follows
                    ' fills that row. Deposit amounts start at 0, Days at today's date, and Status
                    ' at "N".
                    .AddNewRow()
                    .SetFocusedRowCellValue(.Columns("Item"), i)
                    .SetFocusedRowCellValue(.Columns("Days"), Date.Now.Date)
                    .SetFocusedRowCellValue(.Columns("Part"), "")
                    .SetFocusedRowCellValue(.Columns("Deposit"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Cutdeposit"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Depositremain"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Status"), "N")
                End With
            Next
            ' Returns the focus to the first row after the loop has left it on the last added row.
            GridViewDetail.MoveFirst()

            mCommand = "Select * From Depositref  Where RefNo='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mCommand, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mCommand, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCommand, myConn)
            End Select
            myDataset = New DataSet
            myAdapter.Fill(myDataset, "Depositref")
            GridControlRef.DataSource = myDataset.Tables("Depositref")
            ' The reference grid gets its own adapter and DataSet, with 24 rows holding an empty
            ' RefNo and zero Itemcut.
            For i = 1 To 24
                With GridViewRef
                    .AddNewRow()
                    .SetFocusedRowCellValue(.Columns("Item"), i)
                    .SetFocusedRowCellValue(.Columns("RefNo"), "")
                    .SetFocusedRowCellValue(.Columns("Itemcut"), 0.0)
                End With
            Next
            GridViewRef.MoveFirst()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs even when a query fails, so mChkLoop is always set back to True and the
            ' connection is closed.
            mChkLoop = True
            myConn.Close()
        End Try

    End Sub

End Class
