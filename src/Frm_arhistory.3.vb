' Localizes the form from a per-form language file, loads the current user's permission row for
' this form and disables toolbar buttons to match, resets the entry fields to add mode, and sends
' Save to either AddData or EditData. The permission flags set by CleckPermission are checked
' again by SaveData. The mode that ClearText writes into the form title through SetMode is read
' back by SaveData through ChkMode. The error prefix mErrorMsg comes from the language file.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Partial Public Class Frm_arhistory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each line of the language file is comma-separated, and its first field is a tag that picks
    ''' the helper that applies it. For example, a line starting "MSG,DEL," stores its text in
    ''' mDeleteMsg.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mFileLan As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        ' Without a language file, the combos keep their current items and the message fields keep
        ' whatever values they already had.
        If Not System.IO.File.Exists(mFileLan) Then
            Exit Sub
        End If
        ' These combos are emptied first so that their items come only from the file's lines.
        ComboArsex.Items.Clear()
        ComboArmarriestatus.Items.Clear()
        ComboSenddoc.Items.Clear()
        ComboArhome.Items.Clear()
        ComboArlevel.Items.Clear()
        Using objReader As System.IO.StreamReader = System.IO.File.OpenText(mFileLan)
            Dim strText As String = objReader.ReadLine
            Dim strCon() As String
            Dim strObj As String
            Do Until strText Is Nothing
                strCon = Split(strText, ",")
                strObj = Trim(strCon(0))

                If strObj = "LAB" Or strObj = "BTN" Or strObj = "CHB" Or strObj = "TOT" Or strObj = "GRB" Or strObj = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, strCon)
                ElseIf strObj = "RBT" Then
                    ShowLangRadio(Me, TabControl, strCon)

                ElseIf strObj = "CMB" Then
                    ShowLangCombo(Me, TabControl, strCon)

                ElseIf strObj = "FRM" Then
                    ShowLangForm(Me, strCon)

                ElseIf strObj = "TST" Or strObj = "TSP" Then
                    ShowLangToolStrip(Me, strCon)

                ElseIf strObj = "GRD" Then
                    ShowLangGrid(Me, GridView, strCon)
                ElseIf strObj = "MSG" Then
                    ' The second field selects the message field to fill, and a code not listed
                    ' here is ignored.
                    If strCon(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(strCon(1), strCon)
                    End If
                    If strCon(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(strCon(1), strCon)
                    End If
                    If strCon(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(strCon(1), strCon)
                    End If
                    If strCon(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(strCon(1), strCon)
                    End If
                    If strCon(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(strCon(1), strCon)
                    End If
                    If strCon(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(strCon(1), strCon)
                    End If
                    If strCon(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(strCon(1), strCon)
                    End If
                End If
                strText = objReader.ReadLine
                ' Reading stops at the first blank or whitespace-only line, and also at end of
                ' file, because Trim of Nothing gives an empty string. Any lines after a blank
                ' line are not applied.
                If Trim(strText).Length = 0 Then
                    Exit Do
                End If
            Loop
            objReader.Close()
        End Using
    End Sub
    ''' <summary>
    ''' The connection and command types follow myDatabasetype: 0 uses OleDb, 1 uses SQL Server and
    ''' 2 uses MySQL. Any other value leaves whatever objects myConn and myCmd already hold.
    ''' </summary>
    Private Sub CleckPermission()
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
        Dim strCmd As String = ""
        Dim mFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds "?" placeholders by position, so the two AddWithValue calls below must
            ' stay in Usercode, Formname order. The other providers bind by the @ names.
            If myDatabasetype = 0 Then
                strCmd = "Select * From Permission Where Usercode=? "
                strCmd &= "And Formname=?"
            Else
                strCmd = "Select * From Permission Where Usercode=@Usercode "
                strCmd &= "And Formname=@Formname"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strCmd
                .Connection = myConn
                ' If(…, "") sends an empty string whenever the value is Nothing.
                .Parameters.AddWithValue("@Usercode", If(myUserCode, ""))
                .Parameters.AddWithValue("@Formname", If(mFormname, ""))
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used. The values are upper-cased, so "n" also counts
            ' as a denial.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays enabled if either adding or editing is allowed. Any value other than
                ' "N" leaves a button unchanged.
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
            ' The connection is closed whether or not a permission row was found. With no row, the
            ' flags keep their previous values.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()

        End Try
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Clears the fields for a new record, and the title is set through SetMode so that ChkMode
    ''' later reports add mode.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        ' The old image is disposed before the reference is dropped, which releases its resources
        ' instead of leaving that to the garbage collector.
        If Not Picture.Image Is Nothing Then
            Picture.Image.Dispose()
            Picture.Image = Nothing
        End If
        TxtIDCard.Text = ""
        TxtCardtype.Text = ""
        TxtCarddes.Text = ""
        TxtCardexp.DateTime = Date.Now
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtArnickname.Text = ""
        TxtArbirthday.DateTime = Date.Now
        TxtArage.Value = 0
        ' Each combo is set to its first item.
        ComboArsex.SelectedIndex = 0
        TxtArsalary.Value = 0
        TxtArincome.Value = 0
        TxtTotalincome.Value = 0
        TxtAroccupation.Text = ""
        TxtArtaxid.Text = ""
        TxtArbranchcode.Text = ""
        ComboArmarriestatus.SelectedIndex = 0
        TxtArmarrietitle.Text = ""
        TxtArmarriename.Text = ""
        TxtArchild.Value = 0
        TxtAraddr.Text = ""
        TxtAraddr2.Text = ""
        TxtArtel.Text = ""
        TxtArfax.Text = ""
        TxtArmail.Text = ""

        TxtAraddr1_raw.Text = ""
        TxtAraddr2_raw.Text = ""
        TxtAraddr1_office.Text = ""
        TxtAraddr2_office.Text = ""
        TxtArtel_office.Text = ""
        TxtArfax_office.Text = ""

        TxtSMS.Text = ""
        ComboArhome.SelectedIndex = 0
        ComboArlevel.SelectedIndex = 0
        ComboSenddoc.SelectedIndex = 0
        TxtComments.Text = ""
        TxtLatitude.Text = ""
        TxtLongitude.Text = ""
        TxtIDCard.Focus()
        ' The stored file path is cleared along with the picture, and the form returns to the
        ' first tab.
        mPathfile = ""
        WebBrowser.Visible = False
        TabControl.SelectedTab = TabPage1
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    Private Sub SaveData()
        ' If both adding and editing are denied, nothing happens. Otherwise a title that ChkMode
        ' reads as "A" adds a record, and any other result edits one.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

End Class
