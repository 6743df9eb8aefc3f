Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    Private Function SeekMark() As String
        '查询参数占位符
        If myDatabasetype = 0 Then Return "?"
        Return "@SeekCode"
    End Function
    Private Function NewSeekParameter(ByVal SeekCode As String) As Object
        ' The parameter comes from the current myCmd, so it fits that command's provider. Callers
        ' must create myCmd for the active database type before calling this.
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@SeekCode"
        myParam.Value = SeekCode
        Return myParam
    End Function
    ''' <summary>
    ''' Looks up one reason code by exact match and copies its code and description into the two
    ''' reason text boxes.
    ''' </summary>
    Private Sub ShowReason(ByVal SeekCode As String)
        ' A new connection and command are built on every call, so the Parameters.Add below starts
        ' from an empty collection and the command carries exactly one seek parameter.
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
        Dim myDataSet As DataSet
        Dim mySQLSeek As String = ""
        Dim myDataReader As OleDb.OleDbDataReader
        Dim mySqlDataReader As SqlClient.SqlDataReader
        Dim myMysqlDataReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim ex As Exception
        Dim i As Integer
        Try

            With myConn
                ' The connection string can only be set on a closed connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' With type 0 the text becomes "Select * From Reasoncode Where Reasoncode=? ". The
            ' code is bound as a parameter value and is never joined into the SQL string.
            mySQLSeek = "Select * From Reasoncode Where Reasoncode=" & SeekMark() & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQLSeek
                .Connection = myConn
                .Parameters.Add(NewSeekParameter(SeekCode))
                ' The reader goes into the form-level mySqldr, which both lookups share. It is
                ' closed before the connection so the connection can be reused.
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used. When no row matches, the text boxes keep what
            ' they showed before.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' A null column cannot convert to String. The catch below then shows the error and
                ' closes the connection.
                TxtReasoncode.Text = mySqldr("Reasoncode")
                TxtReasondes.Text = mySqldr("Reasondes")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex
            ' The message is mErrorMsg followed by the exception text. Closing the connection here
            ' means the next lookup starts from a fresh open.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
        Exit Sub
    End Sub
    ''' <summary>
    ''' Index 0 opens the person lookup and index 1 opens the company lookup. The chosen code is
    ''' then passed to ShowOpencode with "P" or "C" to match the list that was searched.
    ''' </summary>
    Private Sub BtnSeekOpencode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekOpencode.Click
        '获取开户代码
        Select Case ComboOpentype.SelectedIndex
            Case 0
                '个人账号
                Dim mPerson As New Frm_seekpersoncode
                mPerson.Location = New Point(129, 101)
                mPerson.ShowDialog(Me)
                ' A form shown with ShowDialog is hidden rather than disposed when it closes, so
                ' it is released here. The pick is read afterwards from the shared field, not from
                ' the form.
                mPerson.Dispose()
                ' The lookup dialog leaves its pick in myFormParameterStrA. A blank or all-space
                ' value means there is nothing to load.
                If Trim(myFormParameterStrA).Length > 0 Then ShowOpencode(myFormParameterStrA, "P")
            Case 1
                '单位账号
                Dim mSeek As New Frm_seekarhistory
                mSeek.Location = New Point(129, 101)
                mSeek.ShowDialog(Me)
                mSeek.Dispose()
                If Trim(myFormParameterStrA).Length > 0 Then ShowOpencode(myFormParameterStrA, "C")
            ' With no selection (index -1) or any other index, no lookup opens.
            Case Else
                Exit Sub
        End Select
    End Sub
    ''' <summary>
    ''' Follows the same connect, query, read-one-row pattern as ShowReason. For example,
    ''' ShowOpencode("X", "C") queries Arhistory where IDCard equals "X" and shows IDCard and Arname
    ''' in the open-code boxes.
    ''' </summary>
    Private Sub ShowOpencode(ByVal SeekCode As String, ByVal mType As String)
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
        Dim myDataSet As DataSet
        Dim mySQLSeek As String = ""
        Dim myDataReader As OleDb.OleDbDataReader
        Dim mySqlDataReader As SqlClient.SqlDataReader
        Dim myMysqlDataReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim ex As Exception
        Dim i As Integer
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' "P" reads Personcode. Any other type reads Arhistory, keyed on IDCard.
            If mType = "P" Then
                '个人账号
                mySQLSeek = "Select * From Personcode Where Personcode=" & SeekMark() & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQLSeek
                    .Connection = myConn
                    .Parameters.Add(NewSeekParameter(SeekCode))
                    ' The Parameters.Add above works on a command created at the start of this
                    ' call, so exactly one seek value is bound.
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' Only the first matching row is copied. If no row matches, both boxes keep
                    ' their earlier text.
                    TxtOpencode.Text = mySqldr("Personcode")
                    TxtOpenname.Text = mySqldr("Personname")
                End If
                mySqldr.Close()
            Else
                '单位账号
                mySQLSeek = "Select * From Arhistory Where IDCard=" & SeekMark() & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQLSeek
                    .Connection = myConn
                    .Parameters.Add(NewSeekParameter(SeekCode))
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' For companies the ID card column serves as the open code and Arname as the
                    ' open name.
                    TxtOpencode.Text = mySqldr("IDCard")
                    TxtOpenname.Text = mySqldr("Arname")
                End If
                mySqldr.Close()
            End If
            ' The connection is closed once, after whichever branch ran, because each branch has
            ' already closed its own reader.
            myConn.Close()
        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
        Exit Sub
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        ' Saving from the toolbar goes through SaveData, so the same permission and mode checks
        ' apply.
        SaveData()
    End Sub
    Private Sub SaveData()
        '保存数据
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        ' ChkMode derives the mode from the form's caption. "A" leads to AddData, and every other
        ' result, including an empty one, leads to EditData.
        Select Case ChkMode(Me.Text)
            Case "A"
                '新增
                AddData()
            Case Else
                EditData()
        End Select
    End Sub
End Class
