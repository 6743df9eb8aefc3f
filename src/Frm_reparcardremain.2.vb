Imports MySql.Data.MySqlClient

Partial Public Class Frm_reparcardremain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SetLanguage has to run before CleckPermission because it loads mErrorMsg, which prefixes
    ''' CleckPermission's error box. mFormtext is read after SetLanguage, so it holds the caption
    ''' that the language file set.
    ''' </summary>
    Private Sub Frm_reparcardremain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    Private Sub SetLanguage()

        Dim mySr As IO.StreamReader
        Dim mFileName As String
        Dim line As String
        Dim arr() As String
        Dim strvalue As String
        ' The language file is Language\<form name>.ns under the startup folder. If it is missing,
        ' no control text or message variable is changed.
        mFileName = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not IO.File.Exists(mFileName) Then
            Exit Sub
        End If
        mySr = IO.File.OpenText(mFileName)
        Try
            ' The three combos are emptied before the file is read, so whatever they list
            ' afterwards comes only from processing this file's lines.
            ComboArtype.Items.Clear()
            ComboCardstatus.Items.Clear()
            ComboChk.Items.Clear()
            line = mySr.ReadLine
            Do While Not line Is Nothing
                ' Each line is comma-separated, with a type tag in the first field. For MSG lines
                ' the second field picks the message variable to set; for example, "MSG,ERR,…"
                ' sets mErrorMsg.
                arr = Split(line, ",")
                strvalue = Trim(arr(0))
                If strvalue = "LAB" Or strvalue = "BTN" Or strvalue = "CHB" Or strvalue = "TOT" Or strvalue = "GRB" Or strvalue = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, arr)
                End If
                If strvalue = "RBT" Then
                    ShowLangRadio(Me, TabControl, arr)
                End If
                If strvalue = "CMB" Then
                    ShowLangCombo(Me, TabControl, arr)
                End If
                If strvalue = "FRM" Then
                    ShowLangForm(Me, arr)
                End If
                If strvalue = "TST" Or strvalue = "TSP" Then
                    ShowLangToolStrip(Me, arr)
                End If
                If strvalue = "MSG" Then
                    If arr(1) = "WAN" Then mWarningMsg = ShowLangMSG(arr(1), arr)
                    If arr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(arr(1), arr)
                    If arr(1) = "ERR" Then mErrorMsg = ShowLangMSG(arr(1), arr)
                End If
                line = mySr.ReadLine
                ' Reading stops at the first blank line, and any entries after it are ignored. At
                ' end of file, Trim of Nothing gives an empty string, so the loop also exits here.
                If Trim(line).Length = 0 Then Exit Do
            Loop
            mySr.Close()
        Finally
            If Not mySr Is Nothing Then
                mySr.Dispose()
            End If
        End Try
    End Sub
    Private Sub CleckPermission()
        ' myDatabasetype picks the provider: 0 is OleDb, 1 is SQL Server and 2 is MySQL. Any other
        ' value keeps whatever MyConn and MyCmd already hold.
        Select Case myDatabasetype
            Case 0
                MyConn = New OleDb.OleDbConnection
                MyCmd = New OleDb.OleDbCommand
            Case 1
                MyConn = New SqlClient.SqlConnection
                MyCmd = New SqlClient.SqlCommand
            Case 2
                MyConn = New MySqlConnection
                MyCmd = New MySqlCommand
        End Select
        Dim strSql As String = ""
        Dim myFormName As String = Me.Name
        Dim mParam As Object
        Try
            If MyConn.State = ConnectionState.Open Then MyConn.Close()
            MyConn.ConnectionString = myStrConn
            MyConn.Open()

            ' OleDb binds "?" placeholders by position, so the parameters must be added in the
            ' same order as the SQL uses them: user code first, then form name.
            strSql = "Select * From Permission Where Usercode=" & If(myDatabasetype = 0, "?", "@Usercode") & " "
            strSql = strSql & "And Formname=" & If(myDatabasetype = 0, "?", "@Formname")

            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = MyConn
                mParam = .CreateParameter()
                mParam.ParameterName = "@Usercode"
                mParam.Value = myUserCode
                .Parameters.Add(mParam)
                mParam = .CreateParameter()
                mParam.ParameterName = "@Formname"
                mParam.Value = myFormName
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. Each flag is uppercased and compared with "N",
            ' so any other value, including an empty one, leaves Print and Design enabled.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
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
                    MyConn.Close()
                End If
            End If
            MyConn.Close()
        Catch ex As Exception
            ' The shown text is the language file's error message followed by the exception text.
            ' The connection is closed on the failure path as well.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            MyConn.Close()
        End Try
    End Sub
End Class
