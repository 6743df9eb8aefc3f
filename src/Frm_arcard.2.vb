' Code for a card form that edits contract records with loan, interest, tax and instalment fields.
' Load runs in a fixed order. It first builds and applies the language file, which sets the title
' and the message strings. It then saves the translated title, reads the user's permission row,
' and resets every field to Add mode. After load, function keys and toolbar clicks send the user
' to save, delete, clear, print or design. The connection, command and reader objects shared with
' the rest of the program are replaced each time permissions are read.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

    Private Sub Frm_arcard_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus to the next control and Up moves it back, so the keyboard can
        ' walk through the fields like a tab order.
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
            PrintData("P") 'Priview
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D") 'Design
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' F12 switches the title between modes through SwitchMode, which reads and returns the
            ' whole title text.
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If Not myVersion = "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_arcard_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' Marks Enter as handled, since KeyDown has already moved focus and the character should
        ' not be processed again.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub Frm_arcard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControlCard)
        SetLanguage()
        ' Saved after SetLanguage, so it holds the translated title that ClearText builds the
        ' Add-mode title from.
        mFormtext = Me.Text
        CleckPermission()
        Call ClearText()
    End Sub

    Private Sub SetLanguage()
        Dim path As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        Dim sw As StreamReader
        Dim str As String
        ' With no language file, the combos keep their designer items and the message strings keep
        ' their previous values.
        If Not File.Exists(path) Then
            Exit Sub
        End If
        ' The combos are emptied only when a file exists, so its CMB lines must refill them.
        ' ClearText later selects index 2 of ComboTaxcalctype, which needs at least three items.
        ComboArtype.Items.Clear()
        ComboCardstatus.Items.Clear()
        ComboFinetype.Items.Clear()
        ComboInteresttype.Items.Clear()
        ComboPaymenttype.Items.Clear()
        ComboPaytype.Items.Clear()
        ComboStgroup.Items.Clear()
        ComboTaxtype.Items.Clear()
        ComboTaxcalctype.Items.Clear()
        Dim strList() As String
        Dim Tp As String
        sw = File.OpenText(path)
        Try
            str = sw.ReadLine
            Do Until str Is Nothing
                ' Each line is comma-separated and its first field is a type tag. For example, a
                ' line starting "MSG,ERR" stores its text in mErrorMsg.
                strList = Split(str, ",")
                Tp = Trim(strList(0))
                If Tp = "LAB" Or Tp = "BTN" Or Tp = "CHB" Or Tp = "TOT" Or Tp = "GRB" Or Tp = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, strList)
                End If
                If Tp = "RBT" Then ShowLangRadio(Me, TabControl, strList)
                If Tp = "CMB" Then ShowLangCombo(Me, TabControl, strList)
                If Tp = "FRM" Then ShowLangForm(Me, strList)
                If Tp = "TST" Or Tp = "TSP" Then ShowLangToolStrip(Me, strList)
                If Tp = "GRD" Then ShowLangGrid(Me, GridViewCard, strList)
                If Tp = "GRDS" Then ShowLangGrid(Me, GridViewSecure, strList)
                ' MSG lines need a second field, which names the message slot to fill.
                If Tp = "MSG" Then
                    If strList(1) = "ADD" Then mAddMsg = ShowLangMSG(strList(1), strList)
                    If strList(1) = "EDT" Then mEditMsg = ShowLangMSG(strList(1), strList)
                    If strList(1) = "DEL" Then mDeleteMsg = ShowLangMSG(strList(1), strList)
                    If strList(1) = "WAN" Then mWarningMsg = ShowLangMSG(strList(1), strList)
                    If strList(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(strList(1), strList)
                    If strList(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(strList(1), strList)
                    If strList(1) = "WAN3" Then mWarningMsg3 = ShowLangMSG(strList(1), strList)
                    If strList(1) = "WAN4" Then mWarningMsg4 = ShowLangMSG(strList(1), strList)
                    If strList(1) = "WAN5" Then mWarningMsg5 = ShowLangMSG(strList(1), strList)
                    If strList(1) = "WAN6" Then mWarningMsg6 = ShowLangMSG(strList(1), strList)
                    If strList(1) = "WAN7" Then mWarningMsg7 = ShowLangMSG(strList(1), strList)
                    If strList(1) = "WAN8" Then mWarningMsg8 = ShowLangMSG(strList(1), strList)
                    If strList(1) = "WAN9" Then mWarningMsg9 = ShowLangMSG(strList(1), strList)
                    If strList(1) = "DUP" Then mDupMsg = ShowLangMSG(strList(1), strList)
                    If strList(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(strList(1), strList)
                    If strList(1) = "ERR" Then mErrorMsg = ShowLangMSG(strList(1), strList)
                End If
                str = sw.ReadLine
                ' Reading stops at the first blank line. Trim of Nothing also gives an empty
                ' string, so end of file stops the loop too, and any lines after a blank line are
                ' ignored.
                If Trim(str).Length = 0 Then Exit Do
            Loop
            sw.Close()
        Finally
            ' Disposes the reader even when a line makes an exception, for example a MSG line with
            ' too few fields.
            sw.Dispose()
        End Try
    End Sub

    Private Sub CleckPermission()
        ' 0 selects OleDb, 1 SQL Server and 2 MySQL. The shared connection and command are
        ' replaced with the matching provider's types.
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
        Dim strSelect As String = ""
        Dim mFormname As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim pUsercode As String = "@Usercode"
            Dim pFormname As String = "@Formname"
            ' OleDb uses positional "?" markers, so values bind by the order they are added.
            ' Usercode must be added before Formname.
            If myDatabasetype = 0 Then
                pUsercode = "?"
                pFormname = "?"
            End If
            strSelect = "Select * From Permission Where Usercode=" & pUsercode & " "
            strSelect = strSelect & "And Formname=" & pFormname
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSelect
                .Connection = myConn
                ' Concatenating with "" turns a Nothing user code into an empty string.
                .Parameters.AddWithValue("@Usercode", "" & myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. When none matches, the m-flags keep whatever
            ' values they held before.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays enabled when the user may either add or edit, and is disabled only
                ' when both are "N".
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            ' The error prefix comes from the language file's ERR line, which is why SetLanguage
            ' runs before this.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        ' mChkLoop stays False for the whole reset and is set back to True at the end.
        mChkLoop = False
        ' The title is rebuilt in Add mode from the saved translated title, not from the current
        ' text, so repeated clears don't stack mode markers.
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "N"
        TxtContractno.Text = ""
        TxtDays.DateTime = Date.Now
        TxtFirstpayday.DateTime = Date.Now
        TxtIDCard.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        ComboArtype.SelectedIndex = 0
        ComboCardstatus.SelectedIndex = 0
        ComboStgroup.SelectedIndex = 0
        TxtRefproduct.Text = ""
        TxtQuan.Value = 1
        TxtAmount.Value = 0
        TxtPrice.Value = 0
        TxtDown.Value = 0
        TxtLoan.Value = 0
        TxtInterestrate.Value = 0
        ComboInteresttype.SelectedIndex = 0
        ' Runs before the payment type index is reset to its first item.
        SetComboPaymenttype()
        ComboPaymenttype.SelectedIndex = 0
        TxtPayment.Value = 0
        TxtInterestcalc.Value = 0
        TxtInteresting.Value = 0
        TxtTotal.Value = 0
        ComboTaxtype.SelectedIndex = 0
        ComboTaxcalctype.SelectedIndex = 2
        ' The tax rate defaults to the shared myTaxrate, while the tax amounts start at zero.
        TxtTaxrate.Value = myTaxrate
        TxtVat.Value = 0
        TxtTotalall.Value = 0
        TxtLoan_pay.Value = 0
        TxtInterres_pay.Value = 0
        TxtVat_pay.Value = 0
        TxtPay.Value = 0
        TxtPayround.Value = 0
        ' The pay day defaults to the day of the month of the first pay date, so it must follow
        ' that date's reset. A first pay date on the 15th gives 15.
        TxtPayday.Value = TxtFirstpayday.DateTime.Day
        ComboPaytype.SelectedIndex = 0
        TxtPaytypedes.Text = ""
        TxtPersoncode.Text = ""
        TxtPersonname.Text = ""
        TxtZonecode.Text = ""
        TxtZonedes.Text = ""
        TxtSalecode.Text = ""
        TxtSaledes.Text = ""
        TxtComments.Text = ""
        ' myFinetype is used directly as an item index, so it must fall within ComboFinetype's
        ' items.
        ComboFinetype.SelectedIndex = myFinetype
        Call SetTemp()
        ' Returns to the first tab so that focus on the contract number box lands on a visible
        ' control.
        TabControl.SelectedTab = TabPage1
        Me.TxtContractno.Focus()
        mChkLoop = True
    End Sub

End Class
