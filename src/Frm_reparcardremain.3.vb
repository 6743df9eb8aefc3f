' Drives a report form's keyboard shortcuts, toolbar buttons and code lookup. Enter and the arrow
' keys move focus like Tab; F4, F5, F6 and F9 clear, print, design or close, and the toolbar
' buttons repeat those actions. BtnSeek opens the lookup dialog for the checked radio button. The
' shared myFormParameterStrA then feeds ShowData, which queries through the provider chosen by
' myDatabasetype and fills TxtCode1 and mDes.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Partial Public Class Frm_reparcardremain
    Inherits System.Windows.Forms.Form

    Private Sub Frm_reparcardremain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down both send Tab to advance focus; Up sends "+{Tab}", which is Shift+Tab
            ' in SendKeys syntax, to step back.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim FormLanguage As New Frm_language
                FormLanguage.Location = New Point(129, 101)
                FormLanguage.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_reparcardremain_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter was already turned into Tab in KeyDown, so the Enter character is marked handled
        ' here.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Restores the default filter layout. The transaction and status combos and the date range are
    ''' shown, with both dates set to today. The code, person, zone, days and card-range inputs are
    ''' hidden. The form ends with RadioButton1 checked and focused.
    ''' </summary>
    Private Sub ClearText()
        LbTrans.Visible = True
        LbStatus.Visible = True
        TxtCode1.Visible = False
        TxtCode1.Text = ""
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
        ComboArtype.SelectedIndex = 0
        ComboCardstatus.SelectedIndex = 0
        ComboChk.Visible = False
        TxtItem.Visible = False
        LbChk.Visible = False
        LbZone.Visible = False
        LbDays.Visible = False
        TxtDays.DateTime = Date.Now
        TxtDays.Visible = False
        LbCardbegin.Visible = False
        LbCardend.Visible = False
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        BtnSeek2.Visible = False

        ' Index 2 assumes ComboChk holds at least three items, and index 0 needs each of the other
        ' combos to be non-empty.
        ComboChk.SelectedIndex = 2
        BtnSeek.Location = New Point(847, 133)
        TxtCode1.Location = New Point(661, 135)
        TxtItem.Value = 0
        ProgressBar.Value = 0
        RadioButton1.Checked = True
        RadioButton1.Focus()

    End Sub

    ''' <summary>
    ''' Each checked option opens its own modal lookup owned by this form. Only RadioButton7 copies
    ''' the returned code into TxtCode1 here; for options 2 and 3, ShowData fills TxtCode1 from the
    ''' database row.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        If RadioButton2.Checked Then
            Dim _FormSeekPersoncode As New Frm_seekpersoncode
            _FormSeekPersoncode.Location = New Point(129, 101)
            _FormSeekPersoncode.ShowDialog(Me)
        End If
        If RadioButton3.Checked Then
            Dim _FormSeekzonecode As New Frm_seekzonecode
            _FormSeekzonecode.Location = New Point(129, 101)
            _FormSeekzonecode.ShowDialog(Me)
        End If
        If RadioButton7.Checked Then
            Dim _FormSeekarcard As New Frm_seekarcard
            _FormSeekarcard.Location = New Point(129, 101)
            _FormSeekarcard.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then TxtCode1.Text = myFormParameterStrA
        End If

        ' ShowData runs only when the shared string is non-blank after trimming, and it queries
        ' only for RadioButton2 or RadioButton3.
        If Trim(myFormParameterStrA).Length > 0 Then ShowData(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Clearing first leaves exactly one parameter on myCmd. OleDb binds "?" markers by position,
    ''' so the name matters only for SqlClient and MySQL. myCmd must already be created for the
    ''' current provider.
    ''' </summary>
    Private Sub AddSeekParameter(ByVal SeekCode As String)
        Dim Param As Object = myCmd.CreateParameter()
        Param.ParameterName = "@SeekCode"
        Param.Value = SeekCode
        myCmd.Parameters.Clear()
        myCmd.Parameters.Add(Param)
    End Sub

    Private Sub ShowData(ByVal SeekCode As String)
        ' 0 selects OleDb, 1 SqlClient and 2 MySQL; any other value leaves the shared myConn and
        ' myCmd as they were.
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 : myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 : myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim SqlStr As String = ""
        Dim ParamMark As String = If(myDatabasetype = 0, "?", "@SeekCode")
        Try
            With myConn
                ' The connection is closed first because ConnectionString cannot be changed while
                ' it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Reset so that a lookup with no matching row leaves an empty description.
            mDes = ""
            If RadioButton2.Checked Then
                SqlStr = "Select * From Personcode Where Personcode=" & ParamMark
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlStr
                    .Connection = myConn
                    AddSeekParameter(SeekCode)
                    mySqldr = .ExecuteReader
                End With
                ' When no row matches, TxtCode1 keeps its current text and mDes stays "". For
                ' example, seeking "A01" with no such Personcode leaves mDes empty.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Personcode")
                    ' AndAlso stops the comparison with "" from running on a DBNull value.
                    If Not IsDBNull(mySqldr.Item("Personname")) AndAlso mySqldr.Item("Personname") <> "" Then
                        mDes = mySqldr.Item("Personname")
                    Else
                        mDes = ""
                    End If
                End If
                ' The reader is closed before the same connection runs the next query or is
                ' closed.
                mySqldr.Close()
                myCmd.Parameters.Clear()
            End If

            If RadioButton3.Checked Then
                SqlStr = "Select * From Zonecode Where Zonecode=" & ParamMark
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlStr
                    .Connection = myConn
                    AddSeekParameter(SeekCode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCode1.Text = mySqldr.Item("Zonecode")
                    If Not IsDBNull(mySqldr.Item("Zonedes")) AndAlso mySqldr.Item("Zonedes") <> "" Then
                        mDes = mySqldr.Item("Zonedes")
                    Else
                        mDes = ""
                    End If
                End If
                mySqldr.Close()
                myCmd.Parameters.Clear()
            End If
            myConn.Close()
        Catch ex As Exception
            ' The error text is prefixed with mErrorMsg, and the connection is closed on failure
            ' too.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        ' Mirrors F5; ToolStripDesign below mirrors F6 with "D".
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

End Class
