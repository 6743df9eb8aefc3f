' Runs a search dialog over the Recvhead table. The user picks one search mode with radio buttons:
' a date range on Days, or a wildcard match on Docno, Reasoncode, Refdoc or Recvname. SeekData
' builds the query for the provider set in myDatabasetype, then binds the result to the grid.
' Double-clicking a row puts its Docno in the shared myFormParameterStrA and closes the form, so
' the caller reads the chosen document number there. On load the form applies its language file,
' resets the inputs, and searches at once when mySeekauto is "Y".
Imports MySql.Data.MySqlClient
Public Class Frm_seekrecv 
    ''' <summary>
    ''' Prefix for every error message box, replaced when the language file has a MSG line whose
    ''' second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_seekrecv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        Call ClearText() 
        ' Cleared on every load, so the caller gets an empty string unless a row is later
        ' double-clicked.
        myFormParameterStrA = "" 
        If mySeekauto = "Y" Then
            Call SeekData()
        End If
    End Sub

    Public Sub SetLanguage()
        Dim mfile As String
        ' For this form the file is StartupPath\Language\Frm_seekrecv.ns; if it is missing, the
        ' designer captions stay as they are.
        mfile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(mfile) Then
            Exit Sub
        End If
        Using vReader As System.IO.StreamReader = System.IO.File.OpenText(mfile)
            Dim vStr As String
            vStr = vReader.ReadLine()
            Do While Not vStr Is Nothing
                ' Each line holds comma-separated fields, and the first field is a tag that picks
                ' which helper applies the rest of the line.
                Dim strArr() As String = Split(vStr, ",")
                Select Case Trim(strArr(0))
                    Case "LAB", "BTN", "CHB", "TOT", "GRB", "TAB"
                        Call ShowLangText(Me, TabControl, ToolTip, strArr)
                    Case "RBT"
                        Call ShowLangRadio(Me, TabControl, strArr)
                    Case "CMB"
                        Call ShowLangCombo(Me, TabControl, strArr)
                    Case "FRM"
                        Call ShowLangForm(Me, strArr)
                    Case "TST", "TSP"
                        Call ShowLangToolStrip(Me, strArr)
                    Case "GRD"
                        Call ShowLangGrid(Me, GridView, strArr)
                    Case "MSG"
                        If strArr(1) = "ERR" Then
                            mErrorMsg = ShowLangMSG(strArr(1), strArr)
                        End If
                End Select
                vStr = vReader.ReadLine()
                ' Reading stops at the first blank line, so entries after it are never applied.
                If Trim(vStr).Length = 0 Then Exit Do
            Loop
            vReader.Close()
        End Using
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    Private Sub SeekData()

        ' myConn and myCmd are shared objects replaced on each search: type 0 uses OleDb, 1 uses
        ' SqlClient and 2 uses MySQL.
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
        Dim myDataset As DataSet
        ' Wraps the typed text in wildcards, so "R01" becomes "%R01%" and matches any value that
        ' contains R01.
        Dim mSeek As String = "%" & TxtSeek.Text & "%"
        Dim mParam As String = "@Seek"
        ' OleDb binds parameters by position with "?", so the name given to AddWithValue there
        ' does not need to match the query text.
        If myDatabasetype = 0 Then mParam = "?"

        ' Each checked option overwrites mSql. The date mode embeds both dates as SQL text through
        ' SeekDate and has no parameter placeholder.
        If RadioButton1.Checked = True Then
            mSql = "Select * From Recvhead Where Days between " & _
                    SeekDate(TxtBeginday.DateTime) & " "
            mSql = mSql & " And " & SeekDate(TxtEndday.DateTime) & " Order by Days,Docno"
        End If

        If RadioButton2.Checked = True Then
            mSql = "Select * From Recvhead Where Docno Like " & mParam & "  " & _
                    " Order By Days,Docno"
        End If

        If RadioButton3.Checked = True Then
            mSql = "Select * From Recvhead Where Reasoncode Like " & mParam & _
                    " Order By Days,Docno"
        End If

        If RadioButton4.Checked = True Then
            mSql = "Select * From Recvhead Where Refdoc Like " & mParam & _
                    " Order By Days,Docno"
        End If

        If RadioButton5.Checked = True Then
            mSql = "Select * From Recvhead Where Recvname Like " & mParam & _
                    " Order By Days,Docno"
        End If

        Try
            With myConn
                ' An already open connection is closed first, because its ConnectionString can
                ' only be reassigned while it is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    Dim mOleCmd As New OleDb.OleDbCommand(mSql, myConn)
                    ' The parameter is added only for the text modes, which are the only queries
                    ' that contain the placeholder.
                    If Not RadioButton1.Checked Then mOleCmd.Parameters.AddWithValue(mParam, mSeek)
                    myAdapter.SelectCommand = mOleCmd
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    Dim mSqlCmd As New SqlClient.SqlCommand(mSql, myConn)
                    If Not RadioButton1.Checked Then mSqlCmd.Parameters.AddWithValue(mParam, mSeek)
                    myAdapter.SelectCommand = mSqlCmd
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    Dim mMyCmd As New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                    If Not RadioButton1.Checked Then mMyCmd.Parameters.AddWithValue(mParam, mSeek)
                    myAdapter.SelectCommand = mMyCmd
            End Select

            myDataset = New DataSet
            ' The DataTable is named "Recvhead" so that the next line can look it up by that name.
            myAdapter.Fill(myDataset, "Recvhead")
            GridControl.DataSource = myDataset.Tables("Recvhead")

            myConn.Close()

        Catch ex As Exception
            ' The connection is closed on both the success and the failure path.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Returns the form to date-range mode, with both ends set to today and the text box emptied
    ''' and hidden.
    ''' </summary>
    Private Sub ClearText()
        TxtSeek.Text = ""
        TxtSeek.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        LbBeginday.Visible = True
        LbEndday.Visible = True
        ' Setting Checked also raises RadioButton1_CheckedChanged when the value changes, and that
        ' handler applies the same visibility.
        RadioButton1.Checked = True
        TxtSeek.Focus()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' If the grid has no rows, myFormParameterStrA stays empty, and the form still closes.
        If GridView.RowCount > 0 Then
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno")
        End If
        Me.Close()
    End Sub

    Private Sub Frm_seekrecv_KeyDown(ByVal sender As Object, _
       ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward by sending Tab, and Up moves it back by sending
        ' Shift+Tab.
        If e.KeyCode = Keys.Return Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        ' F4 clears the form, F7 runs the search and F9 closes the form.
        If e.KeyCode = Keys.F4 Then
            Call ClearText()
        End If

        If e.KeyCode = Keys.F7 Then
            Call SeekData()
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If

        If e.Control And e.KeyCode = Keys.L Then
            ' Ctrl+L opens the language form, except when myVersion is "SS".
            If myVersion = "SS" Then
                '---ผู้ใช้งานระบบมาตรฐาน ไม่สามารถใช้ได้---
            Else
                ' The form name goes out through the same shared variable that carries the
                ' selected Docno back to the caller.
                myFormParameterStrA = Me.Name
                Dim myfrmlang As New Frm_language
                myfrmlang.Location = New Point(129, 101)
                myfrmlang.ShowDialog()
            End If
        End If

    End Sub

    Private Sub Frm_seekrecv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled, since the KeyDown handler has already turned Enter
        ' into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Date mode shows the two date pickers and their labels and hides the text box.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        TxtSeek.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        LbBeginday.Visible = True
        LbEndday.Visible = True
    End Sub

    ''' <summary>
    ''' Each text mode shows the text box and clears it, so switching to another column throws away
    ''' the previous search term.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        TxtSeek.Visible = True
        TxtSeek.Text = ""
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        LbBeginday.Visible = False
        LbEndday.Visible = False
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        TxtSeek.Visible = True
        TxtSeek.Text = ""
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        LbBeginday.Visible = False
        LbEndday.Visible = False
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        TxtSeek.Visible = True
        TxtSeek.Text = ""
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        LbBeginday.Visible = False
        LbEndday.Visible = False
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        TxtSeek.Visible = True
        TxtSeek.Text = ""
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        LbBeginday.Visible = False
        LbEndday.Visible = False
    End Sub
End Class
