' Checks the current user's rights for this form against the Permission table, lets the user pick
' a person, zone or credit code through seek dialogs, and resolves that code to a description. The
' shared fields myConn, myCmd and mySqldr are rebuilt for the provider chosen by myDatabasetype
' each time a method queries the database. Seek dialogs hand their choice back through
' myFormParameterStrA, which BtnSeek1_Click then passes to ShowData. Keyboard shortcuts mirror the
' toolbar and respect the same enabled state.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_reparcreditremain
    Inherits System.Windows.Forms.Form

    Private Function ParamName(ByVal Name As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & Name
    End Function

    ''' <summary>
    ''' Reads the Permission row for myUserCode and this form's Name. A "N" in Canprint or Candesign
    ''' disables the matching toolbar button. When no row matches, every button keeps its current
    ''' state.
    ''' </summary>
    Private Sub CleckPermission()
        ' A value other than 0, 1 or 2 leaves whatever objects the shared fields already hold.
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

        Dim myFindForm As String
        Dim mySql As String = ""
        myFindForm = Me.Name
        Try
            ' An open connection is closed first because its ConnectionString cannot be changed
            ' while it is open.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mySql = "Select * From Permission Where Usercode=" & ParamName("Usercode") & " "
            mySql = mySql & "And Formname=" & ParamName("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                ' myCmd is shared across methods, so parameters from an earlier query are cleared
                ' before new ones are added.
                .Parameters.Clear()
                .Parameters.AddWithValue(ParamName("Usercode"), myUserCode)
                .Parameters.AddWithValue(ParamName("Formname"), myFindForm)
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first row. Item is only read inside the HasRows branch, so only
            ' that first matching row is used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Flags are uppercased, so "n" and "N" both count as a denial.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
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
            ' Any failure is shown with the mErrorMsg prefix and the connection is still closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Enter and Down move focus forward with a simulated Tab, and Up moves back with Shift+Tab
    ''' ("+" means Shift in SendKeys). F5 and F6 check the toolbar buttons' Enabled state, so a
    ''' permission denied in CleckPermission also blocks the shortcut.
    ''' </summary>
    Private Sub Frm_reparcreditremain_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            If ToolStripPrint.Enabled Then PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            If ToolStripDesign.Enabled Then PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Exit Sub
            ' The language dialog receives this form's Name through the shared
            ' myFormParameterStrA.
            myFormParameterStrA = Me.Name
            Dim frm As New Frm_language
            frm.Location = New Point(129, 101)
            frm.ShowDialog()
        End If
    End Sub

    Private Sub Frm_reparcreditremain_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character so it does not also reach the focused control after KeyDown
        ' has turned it into a Tab.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Restores the default layout: the date range is shown and set to today, both code boxes are
    ''' hidden and emptied, and the month and year selectors are set to the current date. Focus ends
    ''' on RadioButton1, which is checked.
    ''' </summary>
    Private Sub ClearText()
        LbTrans.Visible = True
        LbStatus.Visible = True
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        TxtCode2.Text = ""
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbPerson.Visible = False
        BtnSeek.Visible = False
        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now
        TxtCode1.Focus()
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ' Each combo must hold at least one item, and ComboChk at least three, or these index
        ' assignments throw.
        ComboArtype.SelectedIndex = 0
        ComboCardstatus.SelectedIndex = 0

        ComboChk.Visible = False
        TxtItem.Visible = False
        LbChk.Visible = False
        LbZone.Visible = False
        LbMonth.Visible = False
        ComboMonth.Visible = False
        TxtYear.Visible = False
        LbDays.Visible = False
        TxtDays.DateTime = Date.Now
        TxtDays.Visible = False
        LbCardbegin.Visible = False
        LbCardend.Visible = False
        TxtCode2.Visible = False
        BtnSeek2.Visible = False

        ' Month returns 1 to 12 while the list index starts at 0, so March gives index 2.
        ComboMonth.SelectedIndex = Month(Date.Now) - 1
        TxtYear.Text = Year(Date.Now.Date)
        ComboChk.SelectedIndex = 2
        TxtItem.Value = 0
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub
    ''' <summary>
    ''' Opens the seek dialog that matches the checked option (RadioButton2 for person, 3 for zone,
    ''' 9 for credit) and reads the chosen code from myFormParameterStrA. For the credit option the
    ''' code is written straight into TxtCode1.
    ''' </summary>
    Private Sub BtnSeek1_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeek.Click
        If RadioButton2.Checked = True Then
            Dim CallForm As New Frm_seekpersoncode
            CallForm.Location = New Point(129, 101)
            CallForm.ShowDialog(Me)
        End If

        If RadioButton3.Checked = True Then
            Dim CallForm As New Frm_seekzonecode
            CallForm.Location = New Point(129, 101)
            CallForm.ShowDialog(Me)
        End If
        If RadioButton9.Checked = True Then
            Dim CallForm As New Frm_seekarcredit
            CallForm.Location = New Point(129, 101)
            CallForm.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then TxtCode1.Text = myFormParameterStrA
        End If

        ' ShowData runs for any non-blank code, but it only queries for RadioButton2 or
        ' RadioButton3. With RadioButton9 it just opens and closes the connection.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowData(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Looks up SeekCode in Personcode or Zonecode, depending on the checked option, and writes the
    ''' stored code back to TxtCode1. The description goes into mDes.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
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

        Dim mySql As String = ""
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            ' mDes is cleared first, so a code with no matching row leaves it empty.
            mDes = ""
            If RadioButton2.Checked = True Then
                mySql = "Select * From Personcode Where Personcode=" & ParamName("Personcode")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue(ParamName("Personcode"), SeekCode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Personcode")
                    ' AndAlso stops before the "<>" comparison when the column is DBNull, so a
                    ' NULL Personname yields "" instead of a conversion error.
                    If Not IsDBNull(mySqldr.Item("Personname")) AndAlso mySqldr.Item("Personname") <> "" Then
                        mDes = mySqldr.Item("Personname")
                    Else
                        mDes = ""
                    End If
                End If
                ' The reader is closed before the shared connection is used or closed again, since
                ' SqlClient allows one open reader per connection by default.
                mySqldr.Close()
            End If
            If RadioButton3.Checked = True Then
                mySql = "Select * From Zonecode Where Zonecode=" & ParamName("Zonecode")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue(ParamName("Zonecode"), SeekCode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Zonecode")
                    ' Zonedes follows the same NULL-or-empty rule as Personname.
                    If Not IsDBNull(mySqldr.Item("Zonedes")) AndAlso mySqldr.Item("Zonedes") <> "" Then
                        mDes = mySqldr.Item("Zonedes")
                    Else
                        mDes = ""
                    End If
                End If
                mySqldr.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The toolbar and F5 both call PrintData with "P", and F6 and the Design button both use "D".
    ''' A disabled ToolStrip item raises no Click.
    ''' </summary>
    Private Sub ToolStripPrint_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
End Class
