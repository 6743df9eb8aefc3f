' Loads translated captions and messages for the vehicle registration form from a language file,
' applies the current user's permission row to the toolbar, and handles clearing and saving the
' record. SetLanguage reads comma-separated lines and sends each one to a display helper according
' to its leading tag. MSG lines fill shared message fields, and mErrorMsg is later put in front of
' exception text in CleckPermission. CleckPermission stores upper-cased permission flags, which
' SaveData checks again. ClearText puts the caption into add mode, and SaveData reads that caption
' through ChkMode to choose between AddData and EditData.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Card
Imports Stimulsoft.Report

Partial Public Class Frm_vehiclereg
    Inherits System.Windows.Forms.Form

#Region "Set Default"
    Private Sub SetLanguage()
        Dim ofile As String
        Dim objReader As System.IO.StreamReader
        Dim mline As String
        Dim mArray() As String
        Dim mTag As String

        ' The file name comes from the startup folder and the form's Name, so a renamed form looks
        ' for a different file.
        ofile = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        ' With no language file the sub returns before the combos are cleared, so the combos keep
        ' the items they already had.
        If Not System.IO.File.Exists(ofile) Then Exit Sub

        'Clear Combo
        ComboVehicle_expday.Items.Clear()
        ComboVehicle_expmonth.Items.Clear()
        ComboVehicle_insureday.Items.Clear()
        ComboVehicle_insuremonth.Items.Clear()
        ComboStatus.Items.Clear()
        ComboVehicle_gasstatus.Items.Clear()
        ComboVehicle_gear.Items.Clear()
        ComboVehicle_status.Items.Clear()
        ComboArcardtype.Items.Clear()

        objReader = System.IO.File.OpenText(ofile)
        Try
            mline = objReader.ReadLine()
            Do Until mline Is Nothing
                ' A line such as "MSG,ERR,..." gives mArray(0) = "MSG" and mArray(1) = "ERR".
                ' Nothing handles quoting, so a comma inside a value splits it into separate
                ' fields.
                mArray = Split(mline, ",")
                mTag = Trim(mArray(0))
                If mTag = "LAB" Or mTag = "BTN" Or mTag = "CHB" _
                Or mTag = "TOT" Or mTag = "GRB" Or mTag = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mArray)
                End If

                If mTag = "RBT" Then
                    ShowLangRadio(Me, TabControl, mArray)
                End If

                If mTag = "CMB" Then
                    ShowLangCombo(Me, TabControl, mArray)
                End If

                If mTag = "FRM" Then
                    ShowLangForm(Me, mArray)
                End If

                If mTag = "TST" Or mTag = "TSP" Then
                    ShowLangToolStrip(Me, mArray)
                End If

                If mTag = "MSG" Then
                    ' MSG lines are matched on their second field, and each key fills its own
                    ' shared message field. A key that matches none of them is ignored.
                    If mArray(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(mArray(1), mArray)
                    End If

                    If mArray(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(mArray(1), mArray)
                    End If

                    If mArray(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(mArray(1), mArray)
                    End If

                    If mArray(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(mArray(1), mArray)
                    End If

                    If mArray(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mArray(1), mArray)
                    End If

                    If mArray(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mArray(1), mArray)
                    End If

                    If mArray(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mArray(1), mArray)
                    End If

                End If

                mline = objReader.ReadLine()
                ' Reading stops at end of file, where Trim turns Nothing into an empty string, or
                ' at the first blank or whitespace-only line. Any lines after a blank line are
                ' never read.
                If Trim(mline).Length = 0 Then
                    Exit Do
                End If
            Loop
            objReader.Close()
        Finally
            ' The Finally block disposes the reader even when a helper throws. Exceptions are not
            ' caught here, so they pass to the caller.
            If Not objReader Is Nothing Then
                objReader.Dispose()
            End If

        End Try

    End Sub

    Private Sub CleckPermission()

        ' Connection and command objects are created for the configured provider: 0 is OleDb, 1 is
        ' SQL Server and 2 is MySQL.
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

        Dim mCmd As String = ""
        Dim mFormname As String
        mFormname = Me.Name

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()

            myConn.ConnectionString = myStrConn
            myConn.Open()

            Dim mUserParam As String = "@Usercode"
            Dim mFormParam As String = "@Formname"
            ' OleDb binds parameters by position using "?" markers, so the two AddWithValue calls
            ' must stay in the same order as the placeholders in the SQL: Usercode first, then
            ' Formname.
            If myDatabasetype = 0 Then
                mUserParam = "?"
                mFormParam = "?"
            End If

            mCmd = "Select * From Permission Where Usercode=" & mUserParam & " "
            mCmd = mCmd & "And Formname=" & mFormParam

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mCmd
                .Connection = myConn
                ' Appending "" turns a Nothing value into an empty string before it is bound.
                .Parameters.AddWithValue("@Usercode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", mFormname & "")
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is read. If several rows match one user and form, the
            ' rest are ignored.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                ' The flags are upper-cased, so a stored "n" counts as "N". Only "N" disables an
                ' action. If no row is found, the flags keep whatever values they held before.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                'Condition Check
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
            ' The language file's ERR text is shown in front of the exception message, and the
            ' connection is closed so a failed query does not leave it open.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

#End Region

#Region "Data Management"

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' mChkLoop is False while the fields are being reset and is set back to True only at the end.
    ''' The caption is switched to add mode so that the next save inserts a new record.
    ''' </summary>
    Private Sub ClearText()
        mChkLoop = False
        Me.Text = SetMode(mFormtext, "Add")

        'Clear Textbox, MaskBox
        TxtVehicle_machineno.Text = ""
        TxtVehicle_code.Text = ""
        TxtVehicle_part.Text = ""

        TxtVehicle_brandcode.Text = ""
        TxtVehicle_brand.Text = ""
        TxtVehicle_model.Text = ""
        TxtVehicle_color.Text = ""

        TxtVehicle_modelyear.Value = 0
        TxtVehicle_tankno.Text = ""
        TxtVehicle_size.Value = 0
        TxtVehicle_machinedetail.Text = ""
        ' Setting SelectedIndex to 0 depends on each combo holding at least one item once
        ' SetLanguage has cleared and refilled it.
        ComboVehicle_gear.SelectedIndex = 0
        TxtVehicle_drive.Text = ""
        TxtVehicle_oiltype.Text = ""
        TxtVehicle_oiluse.Text = ""

        TxtVehicle_fueltank.Value = 0
        TxtVehicle_break.Text = ""
        ComboVehicle_gasstatus.SelectedIndex = 0
        ' Date pickers are reset to the current date and time rather than left empty.
        TxtVehicle_regis.DateTime = Date.Now
        TxtVehicle_regno.Text = ""
        TxtVehicle_province.Text = ""
        TxtVehicle_bookno.Text = ""
        ComboVehicle_expday.SelectedIndex = 0
        ComboVehicle_expmonth.SelectedIndex = 0
        ComboVehicle_insureday.SelectedIndex = 0
        ComboVehicle_insuremonth.SelectedIndex = 0
        TxtVehicle_regdate.DateTime = Date.Now
        TxtVehicle_ownercode.Text = ""
        TxtVehicle_ownertitle.Text = ""
        TxtVehicle_ownername.Text = ""
        TxtVehicle_ownerreg.Text = ""
        TxtVehicle_birthday.Text = ""
        TxtVehicle_nationality.Text = ""
        TxtVehicle_addr1.Text = ""
        TxtVehicle_addr2.Text = ""
        TxtVehicle_tel.Text = ""

        TxtVehicle_occupantcode.Text = ""
        TxtVehicle_occupanttitle.Text = ""
        TxtVehicle_occupant.Text = ""
        TxtVehicle_occupantreg.Text = ""
        TxtVehicle_occupantbirthday.Text = ""
        TxtVehicle_occupantnationality.Text = ""
        TxtVehicle_occupantaddr1.Text = ""
        TxtVehicle_occupantaddr2.Text = ""
        TxtVehicle_occupanttel.Text = ""

        TxtRefproduct.Text = ""
        TxtRefdays.DateTime = Date.Now
        ComboArcardtype.SelectedIndex = 0
        TxtLocationcode.Text = ""
        TxtLocationdes.Text = ""

        TxtDateline.DateTime = Date.Now
        ComboVehicle_status.SelectedIndex = 0
        ComboStatus.SelectedIndex = 0
        TxtRefindoc.Text = ""
        TxtRefoutdoc.Text = ""
        TxtComments.Text = ""

        ' The view returns to the first tab so the focus call reaches a visible field.
        TabControl.SelectedTab = TabPage1
        TxtVehicle_machineno.Focus()

        mChkLoop = True
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    Private Sub SaveData()

        'Check Valid
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub

        ' Any mode other than "A" goes to EditData, so a caption that ChkMode does not recognise
        ' is treated as an edit.
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If

    End Sub

#End Region

End Class
