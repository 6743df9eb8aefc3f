' Checks the current user's permissions for this form, provides keyboard shortcuts, resets the
' three report tabs and fills in a contract number picked from a search dialog. Each query builds
' a fresh connection and command for the provider chosen by myDatabasetype (0 OleDb, 1 SQL Server,
' 2 MySQL), then runs through the shared myConn, myCmd and mySqldr. CleckPermission stores the
' permission flags in mCanprint and mCandesign, which the F5 and F6 shortcuts read later. The
' search dialogs return their choice through myFormParameterStrA, which the seek buttons pass on
' to ShowData.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient


Partial Public Class Frm_repbilltax
    Inherits System.Windows.Forms.Form

    Private Function SqlParamMark(ByVal mName As String) As String
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@" & mName
    End Function

    ''' <summary>
    ''' The name is always "@" plus mName, even for OleDb, which matches parameters by position.
    ''' Calls must therefore follow the order of the markers in the SQL text. A Nothing value is
    ''' sent as an empty string.
    ''' </summary>
    Private Sub AddSqlParam(ByVal mName As String, ByVal mValue As String)
        ' This depends on myCmd having just been created, so parameters from an earlier query are
        ' not carried over.
        Dim mParam = myCmd.CreateParameter
        mParam.ParameterName = "@" & mName
        mParam.Value = If(mValue, "")
        myCmd.Parameters.Add(mParam)
    End Sub

    ''' <summary>
    ''' Reads the Permission row for the current user and this form's Name. Print and design stay
    ''' enabled unless the matching column is "N".
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0
                ' A new command is created for each call, which starts this query's parameter list
                ' empty.
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim myStrSql As String = ""
        Dim myTableName As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Usercode is added before Formname to match the order of the markers, which matters
            ' for OleDb's positional binding.
            myStrSql = "Select * From Permission Where Usercode=" & SqlParamMark("Usercode") & " "
            myStrSql = myStrSql & "And Formname=" & SqlParamMark("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Connection = myConn
                AddSqlParam("Usercode", myUserCode)
                AddSqlParam("Formname", myTableName)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. If there is no row, nothing is disabled and the
            ' m-flags keep their earlier values.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' ToUpper makes the "N" comparisons ignore case, so "n" also denies.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                If mCanprint = "N" Then
                    Me.ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    Me.ToolStripDesign.Enabled = False
                End If

                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If

            myConn.Close()
        Catch ex As Exception
            ' Any failure, such as a connection or a missing column, is reported and leaves the
            ' toolbar unchanged.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
        
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward with Tab, and Up moves it back with Shift+Tab. The F keys
    ''' repeat the toolbar actions.
    ''' </summary>
    Private Sub Frm_repbilltax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")

        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            ' The shortcut checks the flag itself, because disabling ToolStripPrint does not stop
            ' F5.
            If mCanprint <> "N" Then
                PrintData("P")
            End If
        ElseIf e.KeyCode = Keys.F6 Then
            If mCandesign <> "N" Then
                PrintData("D")
            End If
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' The form title is passed through SwitchMode and replaced by its result.
            Me.Text = SwitchMode(Me.Text)

        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                ' This gives the language dialog the form's name through the shared parameter
                ' string.
                myFormParameterStrA = Me.Name
                Dim mFrmlanguage = New Frm_language
                mFrmlanguage.Location = New Point(129, 101)
                mFrmlanguage.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter has already been turned into Tab in KeyDown. Marking its character handled stops
    ''' controls from processing it a second time.
    ''' </summary>
    Private Sub Frm_repbilltax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets the three tabs to their default date-range mode. On tab 1 and tab 2 the code, payment
    ''' and tax inputs are hidden, the begin and end dates are set to now, and the first radio
    ''' button is checked. Tab 3 gets the current year. All card-type combos go back to index 0 at
    ''' fixed positions, and tab 1 is shown last.
    ''' </summary>
    Private Sub ClearText()

        Me.TxtCode1.Visible = False
        Me.TxtCode1.Text = ""
        Me.LbBeginday.Visible = True
        Me.LbEndday.Visible = True
        Me.LbDoc.Visible = False
        Me.LbPaytype.Visible = False
        Me.LbTaxtype.Visible = False
        Me.BtnSeek1.Visible = False
        Me.Txtdaybegin.Visible = True
        Me.Txtdaybegin.DateTime = DateTime.Now
        Me.Txtdayend.Visible = True
        Me.Txtdayend.DateTime = DateTime.Now
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Focus()
        Me.TxtCode1.Focus()
        Me.ComboPaytype.Visible = False
        ' SelectedIndex 0 throws if the combo has no items, so each combo needs at least one
        ' entry.
        Me.ComboPaytype.SelectedIndex = 0
        Me.ComboTaxtype.Visible = False
        Me.ComboTaxtype.SelectedIndex = 0
        ' The card-type pair is moved back to a fixed place, with tab 3's pair placed higher (y
        ' 58/55 against 84/81).
        Me.LbCardtype.Location = New Point(559, 84)
        Me.ComboCardtype.Location = New Point(663, 81)

        Me.TxtCode12.Visible = False
        Me.TxtCode12.Text = ""
        Me.LbBeginday2.Visible = True
        Me.LbEndday2.Visible = True
        Me.LbDoc2.Visible = False
        Me.Lbpaytype2.Visible = False
        Me.LbTaxtype2.Visible = False
        Me.BtnSeek12.Visible = False
        Me.Txtdaybegin2.Visible = True
        Me.Txtdaybegin2.DateTime = DateTime.Now
        Me.Txtdayend2.Visible = True
        Me.Txtdayend2.DateTime = DateTime.Now
        Me.TxtCode12.Focus()
        Me.ComboPaytype2.Visible = False
        Me.ComboPaytype2.SelectedIndex = 0
        Me.ComboTaxtype2.Visible = False
        Me.ComboTaxtype2.SelectedIndex = 0
        Me.RadioButton9.Checked = True
        Me.RadioButton9.Focus()
        Me.LbCardtype2.Location = New Point(559, 84)
        Me.ComboCardtype2.Location = New Point(663, 81)

        Me.TxtYear.Visible = True
        ' Year() gives an Integer, which is turned into text when assigned, for example "2024"
        ' style four-digit text.
        Me.TxtYear.Text = Year(DateTime.Now.Date)
        Me.RadioButton13.Checked = True
        Me.RadioButton13.Focus()
        Me.LbCardtype3.Location = New Point(559, 58)
        Me.ComboCardtype3.Location = New Point(663, 55)

        LbCardtype.Visible = True
        ComboCardtype.Visible = True
        ComboCardtype.SelectedIndex = 0
        LbCardtype2.Visible = True
        ComboCardtype2.Visible = True
        ComboCardtype2.SelectedIndex = 0
        LbCardtype3.Visible = True
        ComboCardtype3.Visible = True
        ComboCardtype3.SelectedIndex = 0

        Me.TabControl.SelectedTab = Me.TabPage1

    End Sub

    ''' <summary>
    ''' Searching is only possible when RadioButton3 is checked. Card type 1 opens the card search
    ''' and 2 opens the credit search. Any other index does nothing.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
         If RadioButton3.Checked = True Then
            If ComboCardtype.SelectedIndex = 1 Then
                    Dim mFrmSeekArCard = New Frm_seekarcard
                    mFrmSeekArCard.Location = New Point(129, 101)
                    mFrmSeekArCard.ShowDialog(Me)
                ' The dialog passes back its selection in myFormParameterStrA. A blank or
                ' whitespace-only value means nothing was chosen.
                If Trim$(myFormParameterStrA).Length > 0 Then
                        ShowData(myFormParameterStrA)
                End If
            ElseIf ComboCardtype.SelectedIndex = 2 Then
                    Dim mFrmSeekArcredit = New Frm_seekarcredit
                    mFrmSeekArcredit.Location = New Point(129, 101)
                    mFrmSeekArcredit.ShowDialog(Me)
                If Trim$(myFormParameterStrA).Length > 0 Then
                        ShowData(myFormParameterStrA)
                    End If
                End If
        End If
    End Sub

    ''' <summary>
    ''' This is the tab 2 copy of the search, keyed on RadioButton11 and ComboCardtype2, with the
    ''' same index 1/2 mapping.
    ''' </summary>
    Private Sub BtnSeek12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeek12.Click
        If RadioButton11.Checked = True Then
            If ComboCardtype2.SelectedIndex = 1 Then
                Dim mFrmSeekArCard = New Frm_seekarcard
                mFrmSeekArCard.Location = New Point(129, 101)
                mFrmSeekArCard.ShowDialog(Me)
                If Trim$(myFormParameterStrA).Length > 0 Then
                    ShowData(myFormParameterStrA)
                End If
            Else
                If ComboCardtype2.SelectedIndex = 2 Then
                    Dim mFrmSeekArcredit = New Frm_seekarcredit
                    mFrmSeekArcredit.Location = New Point(129, 101)
                    mFrmSeekArcredit.ShowDialog(Me)
                    If Trim$(myFormParameterStrA).Length > 0 Then
                        ShowData(myFormParameterStrA)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up SeekCode as a Contractno in Arcardhead or Arcredithead. It copies the stored number
    ''' into the code box and builds mDes as "Artitle Arname".
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)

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

        Dim myStrSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()

            End With

            ' mDes is cleared first, so a code with no match leaves the description empty.
            mDes = ""
            If RadioButton3.Checked = True Or RadioButton11.Checked = True Then
                ' The card type is taken from the combo on the tab that is currently open.
                If (Me.TabControl.SelectedTab Is Me.TabPage1 And ComboCardtype.SelectedIndex = 1) Or (Me.TabControl.SelectedTab IsNot Me.TabPage1 And ComboCardtype2.SelectedIndex = 1) Then
                    ' For example, on tab 1 with ComboCardtype at 1, Arcardhead is queried. On tab
                    ' 2 with ComboCardtype2 at 1, the table is the same.
                    myStrSql = "Select * From Arcardhead Where Contractno=" & SqlParamMark("Contractno") & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myStrSql
                        .Connection = myConn
                        AddSqlParam("Contractno", SeekCode)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then

                        ' TxtCode1 is filled even when the search came from tab 2. TxtCode12 is
                        ' also filled only when RadioButton11 is checked.
                        TxtCode1.Text = CType(mySqldr.Item("Contractno"), String)
                        If RadioButton11.Checked = True Then
                            TxtCode12.Text = CType(mySqldr.Item("Contractno"), String)
                        End If

                        If TxtCode1.Text <> "" Then
                            ' This is only reached when the stored Contractno is not empty. The
                            ' title and name are joined with a single space.
                            mDes = mySqldr.Item("Artitle") & " " & mySqldr.Item("Arname")
                        Else
                            mDes = ""
                        End If

                    End If
                    mySqldr.Close()

                ElseIf ComboCardtype.SelectedIndex = 2 Or ComboCardtype2.SelectedIndex = 2 Then
                    myStrSql = "Select * From Arcredithead Where Contractno=" & SqlParamMark("Contractno") & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myStrSql
                        .Connection = myConn
                        AddSqlParam("Contractno", SeekCode)
                        mySqldr = .ExecuteReader
                    End With
                    ' As with the card table, only the first matching row is used.
                    mySqldr.Read()

                    If mySqldr.HasRows = True Then

                        TxtCode1.Text = CType(mySqldr.Item("Contractno"), String)
                        If RadioButton11.Checked = True Then
                            TxtCode12.Text = CType(mySqldr.Item("Contractno"), String)
                        End If

                        If TxtCode1.Text <> "" Then
                            mDes = mySqldr.Item("Artitle") & " " & mySqldr.Item("Arname")
                        Else
                            mDes = ""
                        End If


                    End If
                    mySqldr.Close()
                End If
            End If

            ' The connection is closed after every lookup, so each call opens its own connection
            ' again.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        ' "P" asks PrintData to print. Unlike F5, this relies on the button having been disabled
        ' by CleckPermission.
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        ' "D" asks PrintData for design mode. It is gated only by ToolStripDesign.Enabled.
        PrintData("D")
    End Sub

   
End Class
