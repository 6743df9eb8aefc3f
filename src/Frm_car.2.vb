' Holds the car form's keyboard shortcuts, its startup sequence, language loading, permission
' check and field reset. On load it builds the language file from the controls, applies translated
' captions and messages from a per-form file, stores the translated caption as the base title,
' reads this user's permission row to disable toolbar buttons, and finally resets every input into
' add mode. Key presses are routed to the save, delete, clear, print, mode-switch and close
' routines. The connection, command and reader are shared module-level objects, created here
' according to myDatabasetype.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_car
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter and Down both send Tab and Up sends Shift+Tab, so the arrows step through the tab
    ''' order like a data-entry grid, while the function keys run the same actions as the toolbar.
    ''' </summary>
    Private Sub Frm_car_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' Ctrl+L opens the language editor unless myVersion is "SS"; the form name is handed
            ' over through myFormParameterStrA so the dialog knows which form's texts to edit.
            If (myVersion <> "SS") Then
                myFormParameterStrA = Me.Name
                Dim obj As New Frm_language
                obj.Location = New Point(129, 101)
                obj.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_car_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab, so marking the carriage return handled
        ' stops the focused control from also acting on it.
        If e.KeyChar = ControlChars.Cr Then e.Handled = True
    End Sub
    Private Sub Frm_car_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order matters: translations are applied before mFormtext is captured, so SetMode in
        ' ClearText builds its title from the translated caption, and permissions are read before
        ' the fields are reset.
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    Private Sub SetLanguage()
        Dim mFilename As String = Application.StartupPath + "\Language\" + Me.Name + ".ns"
        ' Without a language file the designer texts and the original combo items are kept.
        If Not File.Exists(mFilename) Then
            Return
        End If
        ' The combos are emptied so that CMB lines can refill them; ClearText later selects index
        ' 0 in each combo and index 1 in ComboCar_stock, so the file must supply at least one item
        ' per combo and two for stock.
        ComboCar_expday.Items.Clear()
        ComboCar_expmonth.Items.Clear()
        ComboCar_insureday.Items.Clear()
        ComboCar_insuremonth.Items.Clear()
        ComboCar_status.Items.Clear()
        ComboCar_gasstatus.Items.Clear()
        ComboCar_gear.Items.Clear()
        ComboCar_stock.Items.Clear()
        ComboArcardtype.Items.Clear()

        Using sr = File.OpenText(mFilename)
            Dim s As String
            s = sr.ReadLine()
            Do While (Not s Is Nothing)
                Dim myStr, myStrAll() As String
                ' Each line is comma separated with a tag in the first field, e.g. "MSG,ADD,..."
                ' passes the whole field array to ShowLangMSG and stores the result in mAddMsg;
                ' unknown tags are ignored.
                myStrAll = Split(s, ",")
                myStr = Trim(myStrAll(0))
                If myStr = "LAB" Or myStr = "BTN" Or myStr = "CHB" Or myStr = "TOT" Or myStr = "GRB" Or myStr = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, myStrAll)
                End If
                If myStr = "RBT" Then
                    ShowLangRadio(Me, TabControl, myStrAll)
                End If
                If myStr = "CMB" Then
                    ShowLangCombo(Me, TabControl, myStrAll)
                End If
                If myStr = "FRM" Then
                    ShowLangForm(Me, myStrAll)
                End If
                If myStr = "TST" Or myStr = "TSP" Then
                    ShowLangToolStrip(Me, myStrAll)
                End If
                If myStr = "GRD" Then
                    ShowLangGrid(Me, GridView, myStrAll)
                End If
                If myStr = "GRDC" Then
                    ShowLangGrid(Me, GridViewCaraccs, myStrAll)
                End If
                If myStr = "MSG" Then
                    If myStrAll(1) = "ADD" Then mAddMsg = ShowLangMSG(myStrAll(1), myStrAll)
                    If myStrAll(1) = "EDT" Then mEditMsg = ShowLangMSG(myStrAll(1), myStrAll)
                    If myStrAll(1) = "DEL" Then mDeleteMsg = ShowLangMSG(myStrAll(1), myStrAll)
                    If myStrAll(1) = "WAN" Then mWarningMsg = ShowLangMSG(myStrAll(1), myStrAll)
                    If myStrAll(1) = "DUP" Then mDupMsg = ShowLangMSG(myStrAll(1), myStrAll)
                    If myStrAll(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(myStrAll(1), myStrAll)
                    If myStrAll(1) = "ERR" Then mErrorMsg = ShowLangMSG(myStrAll(1), myStrAll)
                End If
                s = sr.ReadLine()
                ' VB's Trim turns Nothing into an empty string, so both end of file and the first
                ' blank line end the loop; lines after a blank line are never read.
                If Trim(s).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub
    Private Sub CleckPermission()

        ' A fresh connection and command of the matching provider replace the shared objects; any
        ' other value leaves the previous objects in place.
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1 'SQLServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select


        Dim mSQL As String = ""
        Dim mFormname As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Access through OleDb takes positional "?" markers, so the parameters must be added
            ' in the same order as they appear in the text, Usercode first, then Formname; the
            ' named markers serve SQL Server and MySQL.
            mSQL = "Select * From Permission Where Usercode=" + If(myDatabasetype = 0, "?", "@Usercode") + " "
            mSQL = mSQL + "And Formname=" + If(myDatabasetype = 0, "?", "@Formname")

            With myCmd 'Check if in permission table has some field
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader()
            End With

            ' Only the first matching row is used; when the user has no row for this form, nothing
            ' is disabled and every button stays enabled.
            mySqldr.Read()
            If mySqldr.HasRows = True Then

                ' Values are upper-cased so "n" counts as a denial; anything other than "N",
                ' including an empty field, leaves the action allowed.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Save covers both inserting and updating, so it is disabled only when both add
                ' and edit are denied.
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
            ' mErrorMsg comes from the language file's MSG,ERR line and prefixes the exception
            ' text.
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form to a blank new record in add mode. mChkLoop is False during the whole reset
    ''' and becomes True only after focus has been placed.
    ''' </summary>
    Private Sub ClearText()
        mChkLoop = False
        Me.Text = SetMode(mFormtext, "Add")

        TxtCar_machineno.Text = ""
        TxtCar_code.Text = ""
        TxtCar_part.Text = ""
        TxtCar_brandcode.Text = ""
        TxtCar_brand.Text = ""
        TxtCar_model.Text = ""
        TxtCar_color.Text = ""
        ' Numeric editors are reset to 0 and the registration date to the current time, rather
        ' than left empty.
        TxtCar_modelyear.Value = 0
        TxtCar_tankno.Text = ""
        TxtCar_size.Value = 0
        TxtCar_machinedetail.Text = ""
        ' Assigning index 0 throws if the combo has no items, which is why the language file must
        ' keep each combo populated.
        ComboCar_gear.SelectedIndex = 0
        TxtCar_drive.Text = ""
        TxtCar_oiltype.Text = ""
        TxtCar_oiluse.Text = ""
        TxtCar_fueltank.Value = 0
        TxtCar_break.Text = ""
        ComboCar_gasstatus.SelectedIndex = 0
        TxtCar_regis.DateTime = Date.Now
        TxtCar_regno.Text = ""
        TxtCar_province.Text = ""
        TxtCar_bookno.Text = ""
        ComboCar_expday.SelectedIndex = 0
        ComboCar_expmonth.SelectedIndex = 0
        ComboCar_insureday.SelectedIndex = 0
        ComboCar_insuremonth.SelectedIndex = 0
        ComboCar_status.SelectedIndex = 0
        TxtComments.Text = ""

        TxtRefproduct.Text = ""
        ComboArcardtype.SelectedIndex = 0
        TxtCar_cost.Value = 0
        TxtOther_cost.Value = 0
        TxtFree_cost.Value = 0
        TxtBroker.Value = 0
        TxtTotalcost.Value = 0
        TxtTotalprice.Value = 0
        TxtProfit.Value = 0
        ' Stock defaults to the second item, not the first like the other combos.
        ComboCar_stock.SelectedIndex = 1

        TxtCar_locationcode.Text = ""
        TxtCar_locationdes.Text = ""
        TxtPersonocc.Text = ""
        TxtPersonoccname.Text = ""
        TxtOwntitle.Text = ""
        TxtOwnname.Text = ""
        TxtOwnaddr1.Text = ""
        TxtOwnaddr2.Text = ""
        TxtOwntel.Text = ""
        TxtOwnidcard.Text = ""
        TxtOwnicardexp.Text = ""
        TxtGivetitle.Text = ""
        TxtGivename.Text = ""
        TxtGiveaddr1.Text = ""
        TxtGiveaddr2.Text = ""
        TxtGivetel.Text = ""
        TxtGiveidcard.Text = ""
        TxtGiveidcardexp.Text = ""

        ' The old image is disposed before the reference is dropped, so its resources are freed at
        ' once instead of waiting for garbage collection.
        If (Not Picture.Image Is Nothing) Then
            Picture.Image.Dispose()
            Picture.Image = Nothing
        End If
        SetTemp()
        ' Entry always starts again on the first tab at the machine number field.
        TabControl.SelectedTab = TabPage1
        TxtCar_machineno.Focus()
        mChkLoop = True
    End Sub
End Class
