' Drives the filter panel of a vehicle-registration report form. It loads captions and messages
' from a per-form language file, reads the current user's print and design rights for this form,
' and maps function keys to clearing, the two PrintData modes and closing. Each database routine
' builds a connection and command for the provider chosen by myDatabasetype, opens myStrConn, runs
' one query and closes the connection, sharing the myConn, myCmd and mySqldr fields. Seek dialogs
' return their pick through the shared myFormParameterStrA, and the location combo holds "code =
' description" entries that GetLocationcode turns back into a code.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient

Imports System.IO
Imports Microsoft.VisualBasic

Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors

Imports Stimulsoft.Base
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Components
Imports System.Drawing.Printing


Partial Public Class Frm_repvehiclereg
    Inherits System.Windows.Forms.Form

#Region "SetLanguage"
    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns beside the executable and hands each line to a ShowLang
    ''' helper chosen by the line's first field. If the file is absent the method returns before
    ''' touching anything, so captions and combo items stay as the designer set them.
    ''' </summary>
    Private Sub SetLanguage()
        Dim ChkFileName As String
        Dim TextLine As String
        Dim FixedString As String

        ChkFileName = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If File.Exists(ChkFileName) = False Then
            Return
        End If
        Using objReader As StreamReader = File.OpenText(ChkFileName)
            ' The four combos are emptied only once the file is known to exist, so any items they
            ' hold afterwards come from processing the file's lines.
            ComboVehicle_expmonth.Items.Clear()
            ComboVehicle_status.Items.Clear()
            ComboStatus.Items.Clear()
            ComboCardtype.Items.Clear()

            TextLine = objReader.ReadLine
            Do Until TextLine Is Nothing
                ' Each line is comma-separated, and the trimmed first field is the tag that picks
                ' the handler; a line with an unknown tag is skipped.
                Dim TextLineSplitString() As String = Split(TextLine, ",")
                FixedString = Trim(TextLineSplitString(0))
                If FixedString = "LAB" Or FixedString = "BTN" Or FixedString = "CHB" Or FixedString = "TOT" Or FixedString = "GRB" Or FixedString = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, TextLineSplitString)
                End If
                If FixedString = "RBT" Then
                    ShowLangRadio(Me, TabControl, TextLineSplitString)
                End If
                If FixedString = "CMB" Then
                    ShowLangCombo(Me, TabControl, TextLineSplitString)
                End If
                If FixedString = "FRM" Then
                    ShowLangForm(Me, TextLineSplitString)
                End If
                If FixedString = "TST" Or FixedString = "TSP" Then
                    ShowLangToolStrip(Me, TextLineSplitString)
                End If
                ' MSG lines read a second field to pick which message to store (WAN, NFD or ERR),
                ' so a MSG line needs at least two fields.
                If FixedString = "MSG" Then
                    If TextLineSplitString(1) = "WAN" Then
                        ' mErrorMsg, set here, is the prefix every error box in this form puts
                        ' before the exception text.
                        mWarningMsg = ShowLangMSG(TextLineSplitString(1), TextLineSplitString)
                    End If
                    If TextLineSplitString(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(TextLineSplitString(1), TextLineSplitString)
                    End If
                    If TextLineSplitString(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(TextLineSplitString(1), TextLineSplitString)
                    End If
                End If
                TextLine = objReader.ReadLine
                ' Trim turns a Nothing from end of file into an empty string, so reading stops at
                ' end of file or at the first blank line after the first, and later lines are
                ' ignored.
                If Trim(TextLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            objReader.Close()
        End Using
    End Sub
#End Region

#Region "CleckPermission"
    ''' <summary>
    ''' Looks up the Permission row for myUserCode and this form's name and applies its Canprint and
    ''' Candesign flags to the toolbar. If no row matches, the buttons and the m flags keep whatever
    ''' state they already had.
    ''' </summary>
    Private Sub CleckPermission()

        ' Only types 0, 1 and 2 create new objects; any other value leaves the previous myConn and
        ' myCmd in place.
        Select Case myDatabasetype
            Case Is = 0 ' "dbType_OleDb"
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case Is = 1 '"dbType_SqlClient"
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case Is = 2 '"dbType_MySql"
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        Dim myFormname As String
        Dim Sqlstr As String = ""

        myFormname = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb takes positional "?" markers and ignores parameter names, so the two
            ' AddWithValue calls below must stay in the same order as the markers in the SQL.
            Dim mUserParam As String = If(myDatabasetype = 0, "?", "@Usercode")
            Dim mFormParam As String = If(myDatabasetype = 0, "?", "@Formname")
            Sqlstr = "Select * From Permission Where Usercode=" & mUserParam & " "
            Sqlstr = Sqlstr & "And Formname=" & mFormParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sqlstr
                .Connection = myConn
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", myFormname)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read.
            mySqldr.Read()
            If mySqldr.HasRows = True Then 'True = มีข้อมูล
                ' Values are upper-cased, so a stored "n" also counts as "N"; any value other than
                ' N leaves the button as it is.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()

            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
#End Region

#Region "Form Event"

    ''' <summary>
    ''' Keyboard shortcuts for the form. Enter and Down move focus forward and Up moves it back, F4
    ''' clears the filters, F5 and F6 call PrintData with "P" and "D", F9 closes the form and F12
    ''' passes the title through SwitchMode.
    ''' </summary>
    Private Sub Frm_repvehiclereg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then '13
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then '40
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then '38
            ' In SendKeys, the "+" prefix means Shift, so this sends Shift+Tab.
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then '115
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then '116
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then '117
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then '120
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' Ctrl+L opens the language editor unless myVersion is "SS", passing this form's name
            ' through the shared myFormParameterStrA.
            If Not myVersion = "SS" Then
                myFormParameterStrA = Me.Name
                Dim FormLanguage As New Frm_language
                FormLanguage.Location = New Point(129, 101)
                FormLanguage.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swallows the Enter character that KeyDown has already turned into a Tab, so it does not also
    ''' reach the focused control.
    ''' </summary>
    Private Sub Frm_repvehiclereg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets the panel to the layout for RadioButton1: machine-number range, location, vehicle
    ''' status and status are shown, and the date, expiry-month, card-type, part, brand, province
    ''' and registration filters are hidden. It then reloads the four lookup lists from the
    ''' database.
    ''' </summary>
    Private Sub ClearText()
        RadioButton1.Checked = True
        RadioButton1.Focus()

        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbExpmount.Visible = False
        ' Visible rows are laid out on a grid: labels at x=559, inputs at x=663 and seek or
        ' refresh buttons at x=849, with about 26 pixels between rows starting near y=29.
        LbVehicle_machineno.Visible = True : LbVehicle_machineno.Location = New Point(559, 32)
        LbVehicle_machinenoend.Visible = True : LbVehicle_machinenoend.Location = New Point(559, 58)
        LbLocation.Visible = True : LbLocation.Location = New Point(559, 84)
        LbVehicle_status.Visible = True : LbVehicle_status.Location = New Point(559, 110)
        LbStatus.Visible = True : LbStatus.Location = New Point(559, 135)
        LbCardtype.Visible = False
        LbVehicle_part.Visible = False
        LbVehicle_brand.Visible = False
        LbVehicle_province.Visible = False
        LbVehicle_regis.Visible = False

        LbDay.Visible = False
        TxtDaybegin.Visible = False : TxtDaybegin.DateTime = Date.Now
        TxtDayend.Visible = False : TxtDayend.DateTime = Date.Now

        TxtMultibegin.Visible = True : TxtMultibegin.Text = "" : TxtMultibegin.Location = New Point(663, 29)
        TxtTxtMultiend.Visible = True : TxtTxtMultiend.Text = "" : TxtTxtMultiend.Location = New Point(663, 55)
        TxtVehicle_regis.Visible = False
        ' Setting SelectedIndex to 0 needs each combo to already hold at least one item.
        ComboVehicle_expmonth.Visible = False : ComboVehicle_expmonth.SelectedIndex = 0
        ComboLocation.Visible = True : ComboLocation.Location = New Point(663, 81)
        ComboVehicle_status.Visible = True : ComboVehicle_status.SelectedIndex = 0 : ComboVehicle_status.Location = New Point(663, 107)
        ComboStatus.Visible = True : ComboStatus.SelectedIndex = 0 : ComboStatus.Location = New Point(663, 133)
        ComboCardtype.Visible = False : ComboCardtype.SelectedIndex = 0
        ComboVehicle_part.Visible = False
        ComboVehicle_brand.Visible = False
        ComboVehicle_province.Visible = False
        BtnSeekBegin.Visible = True : BtnSeekBegin.Location = New Point(849, 28)
        BtnSeekEnd.Visible = True : BtnSeekEnd.Location = New Point(849, 54)
        BtnRefreshlocation.Visible = True : BtnRefreshlocation.Location = New Point(849, 80)
        BtnRefreshvehicle_part.Visible = False
        BtnRefreshvehicle_brand.Visible = False
        BtnRefreshVehicle_province.Visible = False

        ' The lists are refilled after the layout reset; SetLocationcode leaves "ALL" selected.
        SetCar_brand()
        SetLocationcode()
        SetProvince()
        SetCar_part()
    End Sub

    ''' <summary>
    ''' For RadioButton1 and RadioButtons 5 to 11, the seek dialog's pick goes straight into the
    ''' begin box. For RadioButton2, the dialog is told the calling form's name and its pick is
    ''' treated as a machine number, whose registration number ShowRegno then puts into the begin
    ''' box. A blank pick leaves the box unchanged, and RadioButtons 3 and 4 open no dialog.
    ''' </summary>
    Private Sub BtnSeekBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin.Click
        If RadioButton1.Checked Or RadioButton5.Checked Or RadioButton6.Checked Or _
            RadioButton7.Checked Or RadioButton8.Checked Or RadioButton9.Checked Or RadioButton10.Checked Or RadioButton11.Checked Then
            Dim FormSeekVehicleNo As New Frm_seekvehiclereg
            FormSeekVehicleNo.Location = New Point(129, 101)
            FormSeekVehicleNo.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then TxtMultibegin.Text = myFormParameterStrA
        End If
        If RadioButton2.Checked Then
            Dim FormSeekVehicleNo As New Frm_seekvehiclereg
            FormSeekVehicleNo.Location = New Point(129, 101)
            FormSeekVehicleNo.LbChkFrom.Text = Me.Name
            FormSeekVehicleNo.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then ShowRegno(myFormParameterStrA, "B")
        End If
    End Sub

    ''' <summary>
    ''' Mirror of BtnSeekBegin_Click that fills the end box, passing "E" to ShowRegno.
    ''' </summary>
    Private Sub BtnSeekEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd.Click
        If RadioButton1.Checked Or RadioButton5.Checked Or RadioButton6.Checked Or _
            RadioButton7.Checked Or RadioButton8.Checked Or RadioButton9.Checked Or RadioButton10.Checked Or RadioButton11.Checked Then
            Dim FormSeekVehicleNo As New Frm_seekvehiclereg
            FormSeekVehicleNo.Location = New Point(129, 101)
            FormSeekVehicleNo.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then TxtTxtMultiend.Text = myFormParameterStrA
        End If
        If RadioButton2.Checked Then
            Dim FormSeekVehicleNo As New Frm_seekvehiclereg
            FormSeekVehicleNo.Location = New Point(129, 101)
            FormSeekVehicleNo.LbChkFrom.Text = Me.Name
            FormSeekVehicleNo.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then ShowRegno(myFormParameterStrA, "E")
        End If
    End Sub
#End Region

#Region "ShowRegno"
    ''' <summary>
    ''' Finds the Vehiclereg row whose Vehicle_machineno equals SeekDoc and copies its Vehicle_regno
    ''' into the begin box when mChktype is "B", or into the end box for any other value (for
    ''' example "E"). If no row matches, neither box changes.
    ''' </summary>
    Private Sub ShowRegno(ByVal SeekDoc As String, ByVal mChktype As String)
        If SeekDoc.Length = 0 Then Exit Sub

        Dim Sqlstr As String
        ' mChkLoop becomes True only after the query and both closes succeed, so after an
        ' exception it stays False.
        mChkLoop = False
        Select Case myDatabasetype
            Case Is = 0 ' "dbType_OleDb"
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case Is = 1 '"dbType_SqlClient"
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case Is = 2 '"dbType_MySql"
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        Sqlstr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mSeekParam As String = If(myDatabasetype = 0, "?", "@SeekDoc")
            Sqlstr = "Select * From Vehiclereg Where Vehicle_machineno=" & mSeekParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sqlstr
                .Connection = myConn
                .Parameters.AddWithValue("@SeekDoc", SeekDoc)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used if several vehicles share a machine number.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                If mChktype = "B" Then
                    TxtMultibegin.Text = mySqldr.Item("Vehicle_regno")
                Else
                    TxtTxtMultiend.Text = mySqldr.Item("Vehicle_regno")
                End If
            End If
            mySqldr.Close()
            myConn.Close()
            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
#End Region

#Region "Refresh Control"
    Private Sub BtnRefreshlocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefreshlocation.Click
        SetLocationcode()
    End Sub
    ''' <summary>
    ''' Refills ComboLocation from the Locationcode table, sorted by code, as "code = description"
    ''' entries after a leading "ALL".
    ''' </summary>
    Private Sub SetLocationcode()
        Dim Sqlstr As String = ""

        Select Case myDatabasetype
            Case Is = 0 ' "dbType_OleDb"
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case Is = 1 '"dbType_SqlClient"
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case Is = 2 '"dbType_MySql"
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        Select Case myDatabasetype
            Case Is = 0 ' "dbType_OleDb"
                myConn = New OleDbConnection
            Case Is = 1 '"dbType_SqlClient"
                myConn = New SqlClient.SqlConnection
            Case Is = 2 '"dbType_MySql"
                myConn = New MySqlClient.MySqlConnection
        End Select
        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Sqlstr = " Select * From Locationcode Order by Locationcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sqlstr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboLocation.Items.Clear()
            ' "ALL" is added before any row, so the list is never empty and index 0 always means
            ' no location filter.
            ComboLocation.Items.Add("ALL")

            Do While mySqldr.Read
                ComboLocation.Items.Add(mySqldr.Item("Locationcode") & " = " & mySqldr.Item("Locationdes"))
            Loop
            mySqldr.Close()
            myConn.Close()

            ' This check always passes because "ALL" is in the list, so "ALL" ends up selected
            ' after every refresh.
            If ComboLocation.Items.Count > 0 Then ComboLocation.SelectedIndex = 0

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' The wait cursor is restored whether or not the query failed.
            Cursor.Current = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Takes the location code back out of a "code = description" entry by cutting the text just
    ''' before the " =". For "A01 = Main", "=" is at position 5, so Mid(text, 1, 3) gives "A01".
    ''' "ALL" has no "=" and yields an empty string.
    ''' </summary>
    Public Function GetLocationcode() As String
        Dim ik As Integer = 0
        GetLocationcode = ""
        ' The scan runs right to left and overwrites the result at each "=", so the leftmost "="
        ' wins; the last character is never examined.
        For ik = ComboLocation.Text.Length - 1 To 1 Step -1
            If Mid(ComboLocation.Text, ik, 1) = "=" Then
                GetLocationcode = Mid(ComboLocation.Text, 1, ik - 2)
            End If
        Next
        Return GetLocationcode
    End Function
    ''' <summary>
    ''' Reloads the vehicle-part list on demand through SetCar_part, the same routine ClearText
    ''' calls.
    ''' </summary>
    Private Sub BtnRefreshvehicle_part_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefreshvehicle_part.Click
        SetCar_part()
    End Sub
#End Region

End Class
