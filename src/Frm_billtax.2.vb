' Runs a tax billing form's keyboard shortcuts, its startup, its localisation, its permission
' check and the reset of its entry fields. On load, the form calls CreateLanguageFileWithGrid,
' applies any language file found under the startup folder, reads the current user's permission
' row to disable toolbar buttons, and finally clears the fields into add mode. SetLanguage fills
' shared message fields such as mErrorMsg, and CleckPermission shows mErrorMsg when its query
' fails, so SetLanguage runs first. Key handling turns Enter and the arrow keys into focus moves
' and maps function keys to save, cancel, clear, print, close and mode switching.
Imports System.IO
Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter and Down both send Tab to move focus to the next control, and Up sends Shift+Tab to
    ''' move back. F5 and F6 call the same PrintData routine with different mode letters.
    ''' </summary>
    Private Sub Frm_billtax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim myLang As Frm_language
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            CancelData()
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
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            myLang = New Frm_language
            myLang.Location = New Point(129, 101)
            myLang.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' KeyDown has already turned Enter into a Tab, so the carriage-return character is marked
    ''' handled here and goes no further.
    ''' </summary>
    Private Sub Frm_billtax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' SetLanguage must run before CleckPermission so that a failed permission query can show the
    ''' localised mErrorMsg. It must also run before ClearText, which selects index 0 in the combos
    ''' that SetLanguage refills.
    ''' </summary>
    Private Sub Frm_billtax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControlDetail)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    Private Sub SetLanguage()
        ' The language file is Language\<form name>.ns under the application folder. If it is
        ' missing, the designer texts and combo items stay as they are.
        Dim strFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(strFilename) Then Exit Sub
        Dim myStrRd As String
        Dim myKeyword As String
        Dim myNewfield() As String
        ' The combo items are cleared before reading, so afterwards they hold only the entries
        ' that the file's lines supply.
        ComboTaxtype.Items.Clear() : ComboCardtype.Items.Clear()
        RpPaytype.Items.Clear()
        Using myStreamRd As StreamReader = File.OpenText(strFilename)
            myStrRd = myStreamRd.ReadLine
            While Not myStrRd Is Nothing
                ' Each line is comma-separated. Field 0 picks the handler, and for MSG lines field
                ' 1 picks which message field gets the text. For example, "MSG,ERR,..." sets
                ' mErrorMsg.
                myNewfield = Split(myStrRd, ",")
                myKeyword = Trim(myNewfield(0))
                If myKeyword = "LAB" Or myKeyword = "BTN" Or myKeyword = "CHB" Or myKeyword = "TOT" Or myKeyword = "GRB" Or myKeyword = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, myNewfield)
                ElseIf myKeyword = "RBT" Then
                    ShowLangRadio(Me, TabControl, myNewfield)
                ElseIf myKeyword = "CMB" Then
                    ShowLangCombo(Me, TabControl, myNewfield)
                ElseIf myKeyword = "FRM" Then
                    ShowLangForm(Me, myNewfield)
                ElseIf myKeyword = "TST" Or myKeyword = "TSP" Then
                    ShowLangToolStrip(Me, myNewfield)
                ElseIf myKeyword = "GRD" Then
                    ShowLangGrid(Me, GridViewDetail, myNewfield)
                ElseIf myKeyword = "GRDRP" Then
                    ShowLangRpComboEdit(Me, RpPaytype, myNewfield)
                ElseIf myKeyword = "MSG" Then
                    If myNewfield(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(myNewfield(1), myNewfield)
                    End If
                    If myNewfield(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(myNewfield(1), myNewfield)
                    End If
                    If myNewfield(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(myNewfield(1), myNewfield)
                    End If
                    If myNewfield(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(myNewfield(1), myNewfield)
                    End If
                    If myNewfield(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(myNewfield(1), myNewfield)
                    End If
                    If myNewfield(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(myNewfield(1), myNewfield)
                    End If
                    If myNewfield(1) = "WAN3" Then
                        mWarningMsg3 = ShowLangMSG(myNewfield(1), myNewfield)
                    End If
                    If myNewfield(1) = "WAN4" Then
                        mWarningMsg4 = ShowLangMSG(myNewfield(1), myNewfield)
                    End If
                    If myNewfield(1) = "WAN5" Then
                        mWarningMsg5 = ShowLangMSG(myNewfield(1), myNewfield)
                    End If
                    If myNewfield(1) = "WAN6" Then
                        mWarningMsg6 = ShowLangMSG(myNewfield(1), myNewfield)
                    End If
                    If myNewfield(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(myNewfield(1), myNewfield)
                    End If
                    If myNewfield(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(myNewfield(1), myNewfield)
                    End If
                    If myNewfield(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(myNewfield(1), myNewfield)
                    End If
                End If
                myStrRd = myStreamRd.ReadLine
                ' Reading stops at the first blank line, so any lines after a blank line are never
                ' applied.
                If Trim(myStrRd).Length = 0 Then Exit While
            End While
            myStreamRd.Close()
        End Using
    End Sub

    Private Sub CleckPermission()
        ' The provider follows myDatabasetype: 0 uses OleDb, 1 uses SqlClient and 2 uses MySql.
        ' The shared myConn and myCmd are replaced on every call.
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection : myCmd = New OleDb.OleDbCommand
            Case 1 : myConn = New SqlClient.SqlConnection : myCmd = New SqlClient.SqlCommand
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection : myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim sql As String = ""
        Dim mFormName As String = Me.Name
        Try
            With myConn
                ' The shared connection may still be open from an earlier use, so it is closed
                ' before a new connection string is set.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim myUsercodeMark As String = "@Usercode"
            Dim myFormnameMark As String = "@Formname"
            ' OleDb takes positional "?" markers and ignores parameter names, so the parameters
            ' must be added in marker order, Usercode first and Formname second.
            If myDatabasetype = 0 Then myUsercodeMark = "?" : myFormnameMark = "?"
            sql = "Select * From Permission Where Usercode=" & myUsercodeMark & " "
            sql &= "And Formname=" & myFormnameMark
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Parameters.Clear()
                Dim myParam As Object = .CreateParameter()
                myParam.ParameterName = "@Usercode"
                ' Appending "" turns a Nothing user code into an empty string so the parameter
                ' always has a value.
                myParam.Value = myUserCode & ""
                .Parameters.Add(myParam)
                myParam = .CreateParameter()
                myParam.ParameterName = "@Formname"
                myParam.Value = mFormName
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used. Each flag is uppercased, so a lowercase "n"
            ' also counts as a denial.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays enabled if either adding or editing is allowed, because the same
                ' button serves both modes.
                If mCanadd = "N" And mCanedit = "N" Then
                    ToolStripSave.Enabled = False
                End If
                If mCandelete = "N" Then
                    ToolStripDel.Enabled = False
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
            ' The localised error prefix is shown before the exception text, and the connection is
            ' closed before returning.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' mChkLoop is held False while the fields are reset and set True only after every field and
    ''' SetTemp are done.
    ''' </summary>
    Private Sub ClearText()
        mChkLoop = False
        ' The title is rebuilt from mFormtext, the text saved at load, so repeated clears never
        ' stack mode labels onto it.
        Me.Text = SetMode(mFormtext, "Add")
        TxtDocno.Text = ""
        TxtDays.DateTime = Date.Now
        TxtContractno.Text = ""
        TxtIDCard.Text = "" : TxtArtitle.Text = ""
        TxtArname.Text = "" : TxtAraddr1.Text = ""
        TxtAraddr2.Text = "" : TxtArtel.Text = ""
        ComboTaxtype.SelectedIndex = 0
        ComboCardtype.SelectedIndex = 0
        ' The tax rate resets to the shared default myTaxrate, while every money total resets to
        ' zero.
        TxtTaxrate.Value = myTaxrate
        TxtTotalpay.Value = 0 : TxtTotalreduce.Value = 0
        TxtReduceclose.Value = 0 : TxtTotalamount.Value = 0
        TxtTotaltrade.Value = 0 : TxtTotaltax.Value = 0
        TxtTotalall.Value = 0
        ' The user fields show the signed-in user from the shared myUserCode and myUserName.
        TxtUsercode.Text = myUserCode : TxtUsername.Text = myUserName
        TxtComments.Text = ""
        TxtTaxcalc.Value = 0 : TxtLoanpay.Value = 0
        TxtInterrespay.Value = 0
        Call SetTemp()
        TxtDocno.Focus()
        mChkLoop = True
    End Sub

End Class
