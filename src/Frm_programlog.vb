Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

''' <summary>
''' Lists the Programlog rows (what SaveLog* write on save, edit, delete and print) by date, form
''' and user, and deletes the rows dated before a day (myLogclear days back by default).
''' </summary>
Public Class Frm_programlog
    ''' <summary>
    ''' Only the delete right matters on this form. It starts at "Y", so a missing Permission row
    ''' leaves deleting allowed.
    ''' </summary>
    Private mCandelete As String = "Y"
    ''' <summary>
    ''' Defaults that SetLanguage replaces from the form's MSG lines with the codes ERR and DEL.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "

    Private Sub Frm_programlog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        Call CleckPermission()
        Call ClearText()
        ' ClearText has just set both dates to today, so a "Y" in mySeekauto fills the grid with
        ' today's entries as soon as the form opens.
        If mySeekauto = "Y" Then Call SeekData()
    End Sub

    Private Sub SetLanguage()
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not (System.IO.File.Exists(mFilename)) Then Exit Sub
        Using sr As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            Dim ln As String = sr.ReadLine()
            Do While Not (ln Is Nothing)
                Dim lnArr() As String = Split(ln, ",")
                Dim Objtype = Trim(lnArr(0))
                ' Fewer control types are handled here than on the code-entry forms: labels,
                ' buttons, tabs, the form caption and tool strip items.
                If Objtype = "LAB" Or Objtype = "BTN" Or Objtype = "TAB" Then ShowLangText(Me, TabControl, ToolTip, lnArr)
                If Objtype = "FRM" Then ShowLangForm(Me, lnArr)
                If Objtype = "TST" Or Objtype = "TSP" Then ShowLangToolStrip(Me, lnArr)
                If Objtype = "MSG" Then
                    If lnArr(1) = "DEL" Then mDeleteMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "ERR" Then mErrorMsg = ShowLangMSG(lnArr(1), lnArr)
                End If
                ln = sr.ReadLine()
                ' Trim(Nothing) yields "", so reading stops at end of file and also at the first
                ' blank line.
                If Trim(ln).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub

    ' OleDb (type 0) binds "?" by position, so parameters are added in the order of the SQL text.
    Private Function AddSqlParam(ByVal mParamName As String, ByVal mParamValue As Object) As String
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@" & mParamName
        myParam.Value = mParamValue
        myCmd.Parameters.Add(myParam)
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mParamName
    End Function

    ''' <summary>
    ''' Every query on this form starts here, so each one runs on a newly created connection and
    ''' command held in the shared myConn and myCmd. Callers close myConn themselves.
    ''' </summary>
    Private Sub NewConnection()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        With myConn
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myStrConn
            .Open()
        End With
    End Sub

    ''' <summary>
    ''' The command is cast back to its concrete type so it can be wrapped in the matching
    ''' provider's adapter. Fill then reads every returned row into a new DataTable over the
    ''' connection NewConnection already opened.
    ''' </summary>
    Private Function FillTable(ByVal myExecute As String) As DataTable
        myCmd.CommandType = CommandType.Text
        myCmd.CommandText = myExecute
        myCmd.Connection = myConn
        Select Case myDatabasetype
            Case 0
                myAdapter = New OleDb.OleDbDataAdapter(DirectCast(myCmd, OleDb.OleDbCommand))
            Case 1
                myAdapter = New SqlClient.SqlDataAdapter(DirectCast(myCmd, SqlClient.SqlCommand))
            Case 2
                myAdapter = New MySqlDataAdapter(DirectCast(myCmd, MySqlCommand))
        End Select
        Dim dt As New DataTable
        myAdapter.Fill(dt)
        Return dt
    End Function

    Private Sub CleckPermission()
        Try
            Call NewConnection()
            Dim myExecute As String = "Select * From Permission Where Usercode=" & AddSqlParam("Usercode", myUserCode) & " "
            myExecute &= "And Formname=" & AddSqlParam("Formname", Me.Name)
            Dim dt As DataTable = FillTable(myExecute)
            ' Only the first row's Candelete counts. A missing row, or any value other than "N",
            ' keeps deletion enabled.
            If dt.Rows.Count > 0 Then mCandelete = dt.Rows(0)("Candelete").ToString.ToUpper
            If mCandelete = "N" Then ToolStripDel.Enabled = False
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_programlog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then Call DeleteData()
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F9 Then Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ' Today to today, every form and user; the forms and users met in the log fill the lists.
    Private Sub ClearText()
        TxtBeginday.DateTime = Today
        TxtEndday.DateTime = Today
        ' With myLogclear set to 30, the clear day lands 30 days before today, and DeleteData
        ' removes the rows dated before it.
        TxtClearday.DateTime = Today.AddDays(-myLogclear)
        ' The lists are emptied before refilling so repeated clears do not duplicate entries. Both
        ' distinct-value queries then run on the single connection opened below.
        ComboFormname.Items.Clear()
        ComboUsercode.Items.Clear()
        ComboFormname.Text = ""
        ComboUsercode.Text = ""
        Try
            Call NewConnection()
            For Each dr As DataRow In FillTable("Select Distinct Formname From Programlog Order By Formname").Rows
                ComboFormname.Items.Add(dr(0).ToString)
            Next
            For Each dr As DataRow In FillTable("Select Distinct Usercode From Programlog Order By Usercode").Rows
                ComboUsercode.Items.Add(dr(0).ToString)
            Next
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    ' A blank form or user box means every form or user.
    Private Sub SeekData()
        Try
            Call NewConnection()
            ' Between includes both ends, and .Date drops the time part. With the same day in both
            ' boxes, the rows whose Days equals that date are listed.
            Dim myExecute As String = "Select * From Programlog Where Days Between " & AddSqlParam("Beginday", TxtBeginday.DateTime.Date)
            myExecute &= " And " & AddSqlParam("Endday", TxtEndday.DateTime.Date)
            ' The optional filters are appended after the two dates, so parameters stay in text
            ' order. For example, with the form box blank and user "U1", OleDb receives "Between ?
            ' And ? And Usercode=?" bound to begin, end and user.
            If Trim(ComboFormname.Text).Length > 0 Then myExecute &= " And Formname=" & AddSqlParam("Formname", Trim(ComboFormname.Text))
            If Trim(ComboUsercode.Text).Length > 0 Then myExecute &= " And Usercode=" & AddSqlParam("Usercode", Trim(ComboUsercode.Text))
            ' Rows are sorted by Days and then Times before the table is bound to the grid.
            GridControl.DataSource = FillTable(myExecute & " Order By Days,Times")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

    ' Deletes every row dated before the day in TxtClearday, whatever the other boxes hold.
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        ' The prompt adds the clear-day label and date, so the cut-off is visible before the user
        ' agrees.
        If MessageBox.Show(mDeleteMsg & " (" & LbClearday.Text & " " & TxtClearday.Text & ")", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            Call NewConnection()
            With myCmd
                .CommandType = CommandType.Text
                ' The comparison is strict, so rows dated on the clear day itself are kept. The
                ' delete runs on its own, without a transaction.
                .CommandText = "Delete From Programlog Where Days < " & AddSqlParam("Clearday", TxtClearday.DateTime.Date)
                .Connection = myConn
                .ExecuteNonQuery()
            End With
            myConn.Close()
            ' Re-runs the search with the current filters so the removed rows drop out of the
            ' grid.
            Call SeekData()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
