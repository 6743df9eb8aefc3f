' A search form for the Vehiclereg table. The user can search one of eight fields, narrow the
' results with two status combos, and send a chosen machine number back through the shared
' myFormParameterStrA. On load it sets up the language texts, resets the filters with ClearText
' and clears the shared parameter. It runs SeekData at once when mySeekauto is "Y". SeekData opens
' a connection of the kind set by myDatabaseType, builds a LIKE query for the checked radio
' button, fills a DataSet and binds it to GridControl. Double-clicking a row stores that row's
' Vehicle_machineno in myFormParameterStrA and closes the form, so the caller reads the value
' after the form closes.
Imports System.Windows.Forms

Public Class Frm_seekvehiclereg
    ''' <summary>
    ''' Prefix placed before exception messages in SeekData. SetLanguage replaces it with the text
    ''' of an "MSG,ERR" line when the language file has one.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekvehiclereg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        ' SetLanguage clears both combos' items when a language file exists, so it must run before
        ' ClearText, which then sets SelectedIndex on whatever items are present.
        SetLanguage()

        ClearText()
        ' Clears the shared return value so that a caller does not read a machine number left over
        ' from an earlier use.
        myFormParameterStrA = ""
        ' An automatic search starts with empty search text, so the pattern becomes "%%" and the
        ' query returns every row whose searched column is not null.
        If mySeekauto = "Y" Then
            SeekData()
        End If

    End Sub
    Public Sub SetLanguage()
        Dim sFile As String
        ' The language file is Language\<form name>.ns under the startup folder. If it is missing,
        ' the designer texts and combo items stay as they are.
        sFile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not IO.File.Exists(sFile) Then
            Exit Sub
        Else
            With ComboStatus
                .Items.Clear()
            End With

            With ComboVehicle_status
                .Items.Clear()
            End With

            Using sr As IO.StreamReader = IO.File.OpenText(sFile)

                Dim sLine As String
                Dim sData() As String
                Dim sType As String
                sLine = sr.ReadLine
                While sLine IsNot Nothing
                    ' Each line is split on commas, and its first field is a type code that picks
                    ' the helper to apply. The MSG branch also reads the second field.
                    sData = Split(sLine, ",")
                    sType = Trim(sData(0))

                    If sType = "LAB" Or sType = "BTN" Or sType = "CHB" Or sType = "TOT" Or sType = "GRB" Or sType = "TAB" Then
                        ShowLangText(Me, TabControl, ToolTip, sData)
                    End If

                    If sType = "RBT" Then
                        ShowLangRadio(Me, TabControl, sData)
                    End If

                    If sType = "CMB" Then
                        ShowLangCombo(Me, TabControl, sData)
                    End If

                    If sType = "FRM" Then
                        ShowLangForm(Me, sData)
                    End If

                    If sType = "TST" Or sType = "TSP" Then
                        ShowLangToolStrip(Me, sData)
                    End If

                    If sType = "GRD" Then
                        ShowLangGrid(Me, GridView, sData)
                    End If

                    If sType = "MSG" Then
                        If sData(1) = "ERR" Then
                            mErrorMsg = ShowLangMSG(sData(1), sData)
                        End If
                    End If

                    ' Reading stops at the end of the file or at the first blank or
                    ' whitespace-only line, because VB's Trim turns Nothing into an empty string.
                    ' Any lines after a blank line are ignored.
                    sLine = sr.ReadLine
                    If Trim(sLine).Length = 0 Then
                        Exit While
                    End If
                End While
                sr.Close()
            End Using

        End If

    End Sub
    Private Sub Frm_seekvehiclereg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward by simulating Tab, and Up moves it back with
        ' Shift+Tab. F4 clears the filters, F7 searches and F9 closes the form.
        If e.KeyCode = Keys.Enter Then
            Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()

        ElseIf e.Control = True And e.KeyCode = Keys.L Then
            ' Ctrl+L opens the language editor for this form, passing the form's name through
            ' myFormParameterStrA. This is skipped when myVersion is "SS".
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim fLang As New Frm_language
                fLang.Location = New Point(129, 101)
                fLang.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_seekvehiclereg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks Enter as handled so its character is not passed on after KeyDown has already
        ' turned the key into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    Private Sub SeekData()

        ' 0 selects OleDb, 1 selects SQL Server and 2 selects MySQL. The adapter is chosen by the
        ' same value further down, so the two Select Case blocks must stay in step.
        Select Case myDatabaseType
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim myDataSet As DataSet

        Dim strSQL As String = ""
        ' The search text is wrapped in % so that LIKE matches it anywhere. For example, "12"
        ' becomes "%12%", which matches both "A123" and "0512".
        Dim sSeek As String = "%" & TxtSeek.Text & "%"
        ' OleDb uses positional "?" markers, so the value has to be added once per marker.
        ' SqlClient and MySQL use a named @Seek, which can appear twice in the query and still
        ' bind to one parameter.
        Dim sParam As String = If(myDatabaseType = 0, "?", "@Seek")
        ' Counts the placeholders in the chosen query: 1 for single-column searches and 2 for
        ' code-or-name searches. Only the OleDb branch reads it.
        Dim iSeekCount As Integer = 0
        Try
            With myConn
                ' Closes a connection left open from an earlier call before the connection string
                ' is reassigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every radio block below repeats the same status filters and ordering and differs
            ' only in the WHERE columns. If no button were checked, strSQL would stay empty.
            If RadioButton1.Checked = True Then
                strSQL = "Select * From Vehiclereg Where Vehicle_machineno Like " & sParam & " "
                iSeekCount = 1
                If ComboVehicle_status.SelectedIndex > 0 Then
                    ' The filter uses the first character of the combo text as the stored code, so
                    ' an item whose text starts with "A" gives Vehicle_status='A'. Index 0 means
                    ' no filter.
                    strSQL &= " And  Vehicle_status='" & Microsoft.VisualBasic.Mid(ComboVehicle_status.Text, 1, 1) & "' "
                End If

                If ComboStatus.SelectedIndex > 0 Then
                    strSQL &= " And  Status='" & Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1) & "' "
                End If

                ' When LbChkFrom holds "Frm_repvehiclereg", results are sorted by registration
                ' number; otherwise they are sorted by machine number.
                If LbChkFrom.Text = "Frm_repvehiclereg" Then
                    strSQL &= " Order By Vehicle_regno "
                Else
                    strSQL &= " Order By Vehicle_machineno "
                End If
            End If

            If RadioButton2.Checked = True Then
                ' The same placeholder appears twice, so the code and the part column are both
                ' matched against the one search pattern.
                strSQL = "Select * From Vehiclereg Where (Vehicle_code Like " & sParam & " Or Vehicle_part Like " & sParam & " )"
                iSeekCount = 2
                If ComboVehicle_status.SelectedIndex > 0 Then
                    strSQL &= " And  Vehicle_status='" & Microsoft.VisualBasic.Mid(ComboVehicle_status.Text, 1, 1) & "' "
                End If

                If ComboStatus.SelectedIndex > 0 Then
                    strSQL &= " And  Status='" & Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1) & "' "
                End If

                If LbChkFrom.Text = "Frm_repvehiclereg" Then
                    strSQL &= " Order By Vehicle_regno "
                Else
                    strSQL &= " Order By Vehicle_machineno "
                End If
            End If

            If RadioButton3.Checked = True Then

                strSQL = "Select * From Vehiclereg Where (Vehicle_brandcode Like " & sParam & " Or Vehicle_brand Like " & sParam & " )"
                iSeekCount = 2
                If ComboVehicle_status.SelectedIndex > 0 Then
                    strSQL &= " And  Vehicle_status='" & Microsoft.VisualBasic.Mid(ComboVehicle_status.Text, 1, 1) & "' "
                End If

                If ComboStatus.SelectedIndex > 0 Then
                    strSQL &= " And  Status='" & Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1) & "' "
                End If

                If LbChkFrom.Text = "Frm_repvehiclereg" Then
                    strSQL &= " Order By Vehicle_regno "
                Else
                    strSQL &= " Order By Vehicle_machineno "
                End If
            End If

            If RadioButton4.Checked = True Then
                strSQL = "Select * From Vehiclereg Where Vehicle_regno Like " & sParam & " "
                iSeekCount = 1
                If ComboVehicle_status.SelectedIndex > 0 Then
                    strSQL &= " And  Vehicle_status='" & Microsoft.VisualBasic.Mid(ComboVehicle_status.Text, 1, 1) & "' "
                End If

                If ComboStatus.SelectedIndex > 0 Then
                    strSQL &= " And  Status='" & Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1) & "' "
                End If

                If LbChkFrom.Text = "Frm_repvehiclereg" Then
                    strSQL &= " Order By Vehicle_regno "
                Else
                    strSQL &= " Order By Vehicle_machineno "
                End If
            End If

            If RadioButton5.Checked = True Then
                strSQL = "Select * From Vehiclereg Where (Vehicle_ownercode Like " & sParam & " Or Vehicle_ownername Like " & sParam & " ) "
                iSeekCount = 2
                If ComboVehicle_status.SelectedIndex > 0 Then
                    strSQL &= " And  Vehicle_status='" & Microsoft.VisualBasic.Mid(ComboVehicle_status.Text, 1, 1) & "' "
                End If

                If ComboStatus.SelectedIndex > 0 Then
                    strSQL &= " And  Status='" & Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1) & "' "
                End If

                If LbChkFrom.Text = "Frm_repvehiclereg" Then
                    strSQL &= " Order By Vehicle_regno "
                Else
                    strSQL &= " Order By Vehicle_machineno "
                End If
            End If

            If RadioButton6.Checked = True Then
                strSQL = "Select * From Vehiclereg Where (Vehicle_occupantcode Like " & sParam & " Or Vehicle_occupant Like " & sParam & " ) "
                iSeekCount = 2
                If ComboVehicle_status.SelectedIndex > 0 Then
                    strSQL &= " And  Vehicle_status='" & Microsoft.VisualBasic.Mid(ComboVehicle_status.Text, 1, 1) & "' "
                End If

                If ComboStatus.SelectedIndex > 0 Then
                    strSQL &= " And  Status='" & Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1) & "' "
                End If

                If LbChkFrom.Text = "Frm_repvehiclereg" Then
                    strSQL &= " Order By Vehicle_regno "
                Else
                    strSQL &= " Order By Vehicle_machineno "
                End If
            End If

            If RadioButton7.Checked = True Then
                strSQL = "Select * From Vehiclereg Where Vehicle_province Like " & sParam & " "
                iSeekCount = 1
                If ComboVehicle_status.SelectedIndex > 0 Then
                    strSQL &= " And  Vehicle_status='" & Microsoft.VisualBasic.Mid(ComboVehicle_status.Text, 1, 1) & "' "
                End If

                If ComboStatus.SelectedIndex > 0 Then
                    strSQL &= " And  Status='" & Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1) & "' "
                End If

                If LbChkFrom.Text = "Frm_repvehiclereg" Then
                    strSQL &= " Order By Vehicle_regno "
                Else
                    strSQL &= " Order By Vehicle_machineno "
                End If
            End If

            If RadioButton8.Checked = True Then
                strSQL = "Select * From Vehiclereg Where Refproduct Like " & sParam & " "
                iSeekCount = 1
                If ComboVehicle_status.SelectedIndex > 0 Then
                    strSQL &= " And  Vehicle_status='" & Microsoft.VisualBasic.Mid(ComboVehicle_status.Text, 1, 1) & "' "
                End If

                If ComboStatus.SelectedIndex > 0 Then
                    strSQL &= " And  Status='" & Microsoft.VisualBasic.Mid(ComboStatus.Text, 1, 1) & "' "
                End If

                If LbChkFrom.Text = "Frm_repvehiclereg" Then
                    strSQL &= " Order By Vehicle_regno "
                Else
                    strSQL &= " Order By Vehicle_machineno "
                End If
            End If

            Select Case myDatabaseType
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    Dim cmdOle As New OleDb.OleDbCommand(strSQL, myConn)
                    ' Adds @Seek1 and, for two-marker queries, @Seek2, both with the same pattern.
                    ' OleDb binds them by position, not by name.
                    For i As Integer = 1 To iSeekCount
                        cmdOle.Parameters.AddWithValue("@Seek" & i, sSeek)
                    Next
                    myAdapter.SelectCommand = cmdOle
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    Dim cmdSql As New SqlClient.SqlCommand(strSQL, myConn)
                    cmdSql.Parameters.AddWithValue("@Seek", sSeek)
                    myAdapter.SelectCommand = cmdSql
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    Dim cmdMy As New MySql.Data.MySqlClient.MySqlCommand(strSQL, myConn)
                    cmdMy.Parameters.AddWithValue("@Seek", sSeek)
                    myAdapter.SelectCommand = cmdMy
            End Select

            myDataSet = New DataSet
            ' The table is named Vehiclereg so that the next line can find it by that name.
            myAdapter.Fill(myDataSet, "Vehiclereg")

            GridControl.DataSource = myDataSet.Tables("Vehiclereg")

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' After showing the error, the connection is still closed, and the grid keeps its
            ' previous data source.
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets the search: the first radio button is checked, the text is emptied and the vehicle
    ''' status filter is set to none. ComboStatus depends on LbChkFrom: "Frm_recv" selects item 2
    ''' and locks the combo, "Frm_open" selects item 1 and locks it, and anything else selects item
    ''' 0 with the combo enabled. Item 2 requires at least three items to be present.
    ''' </summary>
    Private Sub ClearText()

        RadioButton1.Checked = True

        TxtSeek.Visible = True
        TxtSeek.Text = ""
        If LbChkFrom.Text = "Frm_recv" Then
            ComboStatus.SelectedIndex = 2
            ComboStatus.Enabled = False
        ElseIf LbChkFrom.Text = "Frm_open" Then
            ComboStatus.SelectedIndex = 1
            ComboStatus.Enabled = False
        Else
            ComboStatus.SelectedIndex = 0
            ComboStatus.Enabled = True
        End If

        ComboVehicle_status.SelectedIndex = 0

        TxtSeek.Focus()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            ' The focused row's machine number is the value the caller receives. If reading it
            ' throws, the empty Catch leaves the form open.
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Vehicle_machineno")
            Me.Close()

        Catch
        End Try
    End Sub

End Class
