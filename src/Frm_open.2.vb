' Sets up an open-document entry screen: on load it applies a per-form language file to control
' captions and message strings, then reads the current user's Permission row for this form to
' disable toolbar buttons, then resets the screen. Resetting clears the header fields and calls
' SetTemp, which binds the grid to an empty Opendetail table and seeds it with blank numbered
' rows. The connection, command and adapter objects are shared variables that each method
' recreates and reopens for itself. While rows are being added or removed, mChkLoop is held False
' and is set back to True afterwards. The item buttons append or delete grid rows, and CalcAmount
' copies the grid's Amount summary into the total field.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid

Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    Private Sub Frm_open_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before SetLanguage, which returns quietly when this form's .ns file does not exist.
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()

        ' The caption is captured after SetLanguage may have translated it, so ClearText rebuilds
        ' the title from the translated text.
        mFormtext = Me.Text

        ' Permission is checked before ClearText, so the toolbar state is settled before the grid
        ' is first bound.
        Call CleckPermission()
        Call ClearText()

    End Sub

#Region "Language"
    Private Sub SetLanguage()
        ' The path is StartupPath\Language\ followed by the form's Name and .ns, so for this form
        ' the file is Frm_open.ns in the Language folder.
        Dim myfile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns", objReader As System.IO.StreamReader
        If System.IO.File.Exists(myfile) = False Then
            Exit Sub
        End If

        ' The combo is cleared only after the file is known to exist; without the file, its
        ' existing items are left untouched.
        ComboOpentype.Items.Clear()

        objReader = System.IO.File.OpenText(myfile)
        Try
            Dim sLine, mStr As String, myArr() As String

            sLine = objReader.ReadLine()
            Do Until sLine Is Nothing
                ' Each line is comma-separated, and the first field is a tag that picks the kind
                ' of control or text it applies to.
                myArr = Split(sLine, ",")
                ' Only this tag is trimmed; the MSG sub-tag in myArr(1) below is compared exactly,
                ' so a space after the comma keeps it from matching.
                mStr = Trim(myArr(0))

                If mStr = "LAB" Or mStr = "BTN" Or mStr = "CHB" Or mStr = "TOT" Or mStr = "GRB" Or mStr = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, myArr)

                End If

                If mStr = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, myArr)

                End If

                If mStr = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, myArr)

                End If

                If mStr = "FRM" Then
                    Call ShowLangForm(Me, myArr)

                End If

                If mStr = "TST" Or mStr = "TSP" Then
                    Call ShowLangToolStrip(Me, myArr)

                End If

                If mStr = "GRD" Then
                    Call ShowLangGrid(Me, GridView, myArr)

                End If

                ' For MSG lines the second field picks which message variable receives the text,
                ' and a later line with the same sub-tag overwrites an earlier one.
                If mStr = "MSG" Then
                    If myArr(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(myArr(1), myArr)

                    End If

                    If myArr(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(myArr(1), myArr)

                    End If

                    If myArr(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(myArr(1), myArr)

                    End If

                    If myArr(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(myArr(1), myArr)

                    End If

                    If myArr(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(myArr(1), myArr)

                    End If

                    If myArr(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(myArr(1), myArr)

                    End If

                    If myArr(1) = "WAN3" Then
                        mWarningMsg3 = ShowLangMSG(myArr(1), myArr)

                    End If

                    If myArr(1) = "WAN4" Then
                        mWarningMsg4 = ShowLangMSG(myArr(1), myArr)

                    End If

                    If myArr(1) = "WAN5" Then
                        mWarningMsg5 = ShowLangMSG(myArr(1), myArr)

                    End If

                    If myArr(1) = "WAN6" Then
                        mWarningMsg6 = ShowLangMSG(myArr(1), myArr)

                    End If

                    If myArr(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(myArr(1), myArr)

                    End If

                    If myArr(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(myArr(1), myArr)

                    End If

                    If myArr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(myArr(1), myArr)

                    End If
                End If

                sLine = objReader.ReadLine()

                ' Reading stops at the first blank line, so any entries after it are ignored. At
                ' end of file ReadLine returns Nothing, which Trim turns into an empty string, so
                ' this test also ends the loop.
                If Trim(sLine).Length = 0 Then
                    Exit Do

                End If

            Loop

            objReader.Close()

        Finally
            ' Dispose in Finally releases the file even when a handler above throws before Close
            ' is reached.
            If objReader IsNot Nothing Then
                objReader.Dispose()
            End If
        End Try

    End Sub

    Private Sub CleckPermission()
        ' 0 selects OleDb, 1 selects SqlClient and 2 selects MySql; any other value leaves myConn
        ' and myCmd as they were.
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand

            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand

            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySqlStr As String = "", myFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds ? placeholders by position, so the two parameters must be added in
            ' Usercode-then-Formname order; the other providers bind them by name.
            If myDatabasetype = 0 Then
                mySqlStr = "Select * From Permission Where Usercode=? "
                mySqlStr = mySqlStr & "And Formname=?"
            Else
                mySqlStr = "Select * From Permission Where Usercode=@Usercode "
                mySqlStr = mySqlStr & "And Formname=@Formname"
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", myFormname)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is read, so if there are duplicate permission rows for
            ' the same user and form, the first one returned wins.
            mySqldr.Read()

            ' When no row exists, nothing is disabled and every toolbar button keeps its designer
            ' state.
            If mySqldr.HasRows = True Then
                ' Values are upper-cased so "n" also counts as a denial; only exactly "N" disables
                ' anything, and any other value, including blank, leaves the button enabled.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                'Set Permission
                If mCanadd = "N" And mCanedit = "N" Then
                    ' Save stays available if either add or edit is allowed; it is disabled only
                    ' when both are "N".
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

                ' A denied open only closes the connection, as also happens just below; this
                ' method takes no other action to stop the form from being used.
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If

            myConn.Close()

        Catch ex As Exception
            ' The prefix comes from the ERR message line of the language file.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

#End Region

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()

    End Sub

    Private Sub ClearText()
        ' The title is rebuilt from the caption saved at load, so repeated clears do not stack
        ' mode text onto it.
        Me.Text = SetMode(mFormtext, "Add")

        TxtDocno.Text = ""
        TxtDays.DateTime = Now.Date
        TxtTimes.Text = Timenow()
        TxtReasoncode.Text = ""
        TxtReasondes.Text = ""
        ' Selects the first combo entry, so the combo must hold at least one item by this point.
        ComboOpentype.SelectedIndex = 0

        TxtOpencode.Text = ""
        TxtOpenname.Text = ""

        TxtComments.Text = ""
        TxtTotalall.Value = 0

        ' mChkrundoc is reset to "N" for the new entry.
        mChkrundoc = "N"

        ' Rebinds the grid to a fresh empty table, discarding any rows from the previous entry.
        Call SetTemp()

        TxtDocno.Focus()

    End Sub

    Private Sub SetTemp()
        mChkLoop = False

        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection

            Case 1
                myConn = New System.Data.SqlClient.SqlConnection

            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim mySqlStr As String = ""
        ' The filter on a fixed placeholder document number is meant to return the table's columns
        ' with no rows, giving the grid its schema.
        mySqlStr = "Select * From Opendetail Where Docno='XXXBLANKXXX' "

        Try
            Dim myDs As System.Data.DataSet, mI As Integer

            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)

                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)

                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlStr, myConn)
            End Select

            myDs = New System.Data.DataSet
            myAdapter.Fill(myDs, "Opendetail")

            GridControl.DataSource = myDs.Tables("Opendetail")

            ' 0 To 16 creates 17 rows, numbered 0 through 16 in Item.
            For mI = 0 To 16     'Set Default Value
                GridView.AddNewRow()

                GridView.SetFocusedRowCellValue(GridView.Columns("Item"), mI)
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_regno"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_machineno"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_code"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_part"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_brandcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_brand"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_model"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Refproduct"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("ARCardtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_ownername"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_ownerreg"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_occupant"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_occupantreg"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationdes"), "")
                ' Dateline takes the current date and time, while the header date field holds the
                ' date only.
                GridView.SetFocusedRowCellValue(GridView.Columns("Dateline"), Date.Now)
                GridView.SetFocusedRowCellValue(GridView.Columns("Closeacc"), "N")
                GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
            Next mI

            GridView.MoveFirst()

            myConn.Close()
            ' Exit Sub inside Try still runs Finally, so mChkLoop is set back to True and the
            ' connection is closed on both the success and the error path.
            Exit Sub

        Catch ex As Exception
            ' On failure the grid keeps whatever rows were seeded before the error.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Finally
            mChkLoop = True
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()

    End Sub

    Private Sub BtnAddItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAddItem.Click
        Dim mI As Integer

        mChkLoop = False

        GridView.MoveLast()
        ' The new number is one more than the last row's Item; after the initial seeding the last
        ' row holds 16, so the new row gets 17. If the grid is empty the value is Nothing, which
        ' converts to 0, so the first row gets 1.
        mI = GridView.GetFocusedRowCellValue("Item")

        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Item"), mI + 1)
        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_regno"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_machineno"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_code"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_part"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_brandcode"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_brand"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_model"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Refproduct"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("ARCardtype"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_ownername"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_ownerreg"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_occupant"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_occupantreg"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Locationcode"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Locationdes"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Dateline"), Date.Now)
        GridView.SetFocusedRowCellValue(GridView.Columns("Closeacc"), "N")
        GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
        ' Starting another new row ends editing of the one just filled. Deleting the focused row
        ' then drops this second, empty row.
        GridView.AddNewRow()
        GridView.DeleteRow(GridView.FocusedRowHandle)

        mChkLoop = True

    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRemoveItem.Click
        mChkLoop = False

        ' Deletes whichever row has focus, not necessarily the last one.
        GridView.DeleteRow(GridView.FocusedRowHandle)

        ' When the grid is empty, the total is set to 0 directly instead of being read from the
        ' summary.
        If GridView.RowCount = 0 Then
            TxtTotalall.Value = 0
        Else
            Call CalcAmount()
        End If

        mChkLoop = True

    End Sub

    Sub CalcAmount()
        ' The footer summary is recalculated first, so the value read reflects rows added, edited
        ' or removed just before.
        GridView.UpdateTotalSummary()
        TxtTotalall.Value = Amount.SummaryItem.SummaryValue

    End Sub

    Private Sub RpVehicle_machineno_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpVehicle_machineno.ButtonClick
        Dim myForm As Frm_seekvehiclereg = New Frm_seekvehiclereg()

        ' The lookup dialog opens at a fixed screen position.
        myForm.Location = New Point(129, 101)     'Set Form Position
        ' Tells the dialog which form opened it, by the form's Name.
        myForm.LbChkFrom.Text = Me.Name
        myForm.ShowDialog(Me)
        myForm.Dispose()

        ' Only a non-blank value left in the shared myFormParameterStrA after the dialog closes is
        ' passed on; blank or whitespace-only text leaves the grid unchanged.
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowVehiclereg(myFormParameterStrA)

        End If

    End Sub

End Class
