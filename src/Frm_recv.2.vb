' Drives a data-entry form whose header fields and Recvdetail line grid are reset for a new entry,
' and whose captions and messages can be replaced from a per-form language file. On load,
' SetLanguage runs first so that mErrorMsg and the other message fields are filled before
' CleckPermission reads the Permission table and disables toolbar buttons. ClearText then resets
' the header and calls SetTemp to rebuild the grid. myDatabasetype selects the provider: 0 is
' OleDb, 1 is SQL Server and 2 is MySQL. The methods share myConn, myCmd, myAdapter and mySqldr,
' and they clear mChkLoop while they change grid rows in code, setting it back afterwards.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    'Msg

    Private Sub Frm_recv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ' The caption is stored after SetLanguage has run, so ClearText builds its mode title from
        ' the caption that SetLanguage may have replaced.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    Private Sub SetLanguage()
        ' The language file is named after the form and sits under the startup folder, for example
        ' "<startup>\Language\Frm_recv.ns".
        Dim myLangpath As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        Dim myFilecheck As Boolean = System.IO.File.Exists(myLangpath)
        ' If the file is missing, nothing is changed: controls keep their designer text and the
        ' message fields keep their current values.
        If myFilecheck = False Then
        Else
            Using myFs As System.IO.StreamReader = System.IO.File.OpenText(myLangpath)

                Dim myStrline, myStrobj As String
                Dim myArraystr() As String
                myStrline = myFs.ReadLine()
                Do While Not myStrline Is Nothing
                    ' Each line is split on commas. Field 0 is a tag that picks the handler, and
                    ' for MSG lines field 1 is the key that picks which message field is filled.
                    myArraystr = Split(myStrline, ",")
                    myStrobj = Trim(myArraystr(0))
                    If myStrobj = "LAB" Or myStrobj = "BTN" Or myStrobj = "CHB" Or myStrobj = "TOT" Or myStrobj = "GRB" Or myStrobj = "TAB" Then
                        Call ShowLangText(Me, TabControl, ToolTip, myArraystr)
                    End If
                    If myStrobj = "RBT" Then
                        Call ShowLangRadio(Me, TabControl, myArraystr)
                    End If
                    If myStrobj = "CMB" Then
                        Call ShowLangCombo(Me, TabControl, myArraystr)
                    End If
                    If myStrobj = "FRM" Then
                        Call ShowLangForm(Me, myArraystr)
                    End If
                    If myStrobj = "TST" Or myStrobj = "TSP" Then
                        Call ShowLangToolStrip(Me, myArraystr)
                    End If
                    If myStrobj = "GRD" Then
                        Call ShowLangGrid(Me, GridView, myArraystr)
                    End If
                    '------ ShowMsg
                    If myStrobj = "MSG" Then
                        ' These checks are independent Ifs on the same key, so at most one of them
                        ' matches a given MSG line. A key that appears twice is overwritten by its
                        ' later line.
                        If myArraystr(1) = "ADD" Then
                            mAddMsg = ShowLangMSG(myArraystr(1), myArraystr)
                        End If
                        If myArraystr(1) = "EDT" Then
                            mEditMsg = ShowLangMSG(myArraystr(1), myArraystr)
                        End If
                        If myArraystr(1) = "DEL" Then
                            mDeleteMsg = ShowLangMSG(myArraystr(1), myArraystr)
                        End If

                        If myArraystr(1) = "WAN1" Then
                            mWarningMsg1 = ShowLangMSG(myArraystr(1), myArraystr)
                        End If
                        If myArraystr(1) = "WAN2" Then
                            mWarningMsg2 = ShowLangMSG(myArraystr(1), myArraystr)
                        End If
                        If myArraystr(1) = "WAN3" Then
                            mWarningMsg3 = ShowLangMSG(myArraystr(1), myArraystr)
                        End If
                        If myArraystr(1) = "WAN4" Then
                            mWarningMsg4 = ShowLangMSG(myArraystr(1), myArraystr)
                        End If
                        If myArraystr(1) = "WAN5" Then
                            mWarningMsg5 = ShowLangMSG(myArraystr(1), myArraystr)
                        End If
                        If myArraystr(1) = "DUP" Then
                            mDupMsg = ShowLangMSG(myArraystr(1), myArraystr)
                        End If
                        If myArraystr(1) = "DUPST" Then
                            mDupMsg2 = ShowLangMSG(myArraystr(1), myArraystr)
                        End If
                        If myArraystr(1) = "NFD" Then
                            mNotFoundMsg = ShowLangMSG(myArraystr(1), myArraystr)
                        End If

                        If myArraystr(1) = "ERR" Then
                            mErrorMsg = ShowLangMSG(myArraystr(1), myArraystr)
                        End If

                    End If
                    '--
                    myStrline = myFs.ReadLine
                    ' Reading stops at the first blank or whitespace-only line, so any lines after
                    ' it are ignored. At end of file ReadLine returns Nothing, and VB Trim turns
                    ' that into "", so the loop also exits here.
                    If Trim(myStrline).Length = 0 Then Exit Do
                Loop
                myFs.Close()

            End Using

        End If
    End Sub

    Private Sub CleckPermission()
        ' Any value other than 0, 1 or 2 leaves myConn and myCmd as they already were.
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection : myCmd = New OleDbCommand
            Case 1 : myConn = New SqlConnection : myCmd = New SqlCommand
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection : myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySQL As String = ""
        Dim myCheckform As String = Me.Name
        Try
            'Connect Db
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim myUserParam As String = "@Usercode"
            Dim myFormParam As String = "@Formname"
            ' OleDb uses positional "?" markers, so its parameters bind in the order they are
            ' added (user code first, then form name), and the names given to AddWithValue are not
            ' used for matching.
            If myDatabasetype = 0 Then
                myUserParam = "?"
                myFormParam = "?"
            End If
            mySQL = "Select * From Permission Where Usercode=" & myUserParam & " "
            mySQL = mySQL & "And Formname=" & myFormParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                ' Appending "" turns a Nothing user code into an empty string, so the parameter
                ' always gets a value.
                .Parameters.AddWithValue("@Usercode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", myCheckform)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. If there are several rows for the same user and
            ' form, the rest are ignored.
            mySqldr.Read()

            ' When no row matches, the permission flags are not reassigned and every toolbar
            ' button stays enabled.
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Flags are upper-cased first, so "n" also counts as denied. Save is disabled only
                ' when both adding and editing are denied.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                ' A denied open only closes the connection; the form itself stays open.
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' The error text is prefixed with the ERR message loaded from the language file, if
            ' there was one.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        ' The title is rebuilt from mFormtext, so repeated clears do not stack mode text onto the
        ' caption.
        Me.Text = SetMode(mFormtext, "Add")
        TxtDocno.Text = ""
        TxtDays.DateTime = Now.Date
        TxtTimes.Text = Timenow()
        TxtReasoncode.Text = ""
        TxtReasondes.Text = ""
        TxtRecvcode.Text = ""
        TxtRecvname.Text = ""
        TxtRefdoc.Text = ""
        TxtComments.Text = ""
        TxtTotalall.Value = 0
        ' mChkrundoc goes back to "N" on every clear.
        mChkrundoc = "N"
        ' The grid is rebuilt last, after the header fields are reset.
        Call SetTemp()
        TxtDocno.Focus()
    End Sub

    Private Sub SetTemp()
        mChkLoop = False

        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection
            Case 1 : myConn = New SqlClient.SqlConnection
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim TmpDt As DataSet
        Dim TmpI As Integer
        Dim mySQL As String = ""
        ' The query on Docno 'BLANK' gives the grid its Recvdetail column layout; any rows that
        ' match it are loaded too.
        mySQL = "Select * From Recvdetail Where Docno='BLANK' "
        Try
            'Connect Db
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter : myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                Case 1 : myAdapter = New SqlDataAdapter : myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter : myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQL, myConn)
            End Select
            TmpDt = New DataSet
            myAdapter.Fill(TmpDt, "Recvdetail")
            GridControl.DataSource = TmpDt.Tables("Recvdetail")
            ' The loop adds 17 rows with Item numbered 0 through 16. Every text column is set to
            ' "" and Amount to 0.0, so the new cells start with empty values rather than nulls.
            For TmpI = 0 To 16
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Item"), TmpI)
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
                GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
            Next
            ' Focus goes back to the top row so entry starts at Item 0.
            GridView.MoveFirst()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' mChkLoop is restored even when the fill fails, and the connection is closed again
            ' whatever the outcome.
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        Dim TmpI As Integer
        mChkLoop = False
        ' The new Item number comes from the last row. For example, after SetTemp the last Item is
        ' 16, so the added row gets 17.
        GridView.MoveLast()
        TmpI = GridView.GetFocusedRowCellValue("Item")
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Item"), TmpI + 1)
        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_machineno"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_regno"), "")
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
        GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
        ' The second AddNewRow moves the grid off the row just filled so that row is posted, and
        ' the DeleteRow then drops the extra empty new row.
        GridView.AddNewRow()
        GridView.DeleteRow(GridView.FocusedRowHandle)
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        ' mChkLoop stays cleared while the row is removed and the total is recomputed.
        mChkLoop = False
        GridView.DeleteRow(GridView.FocusedRowHandle)
        ' With no rows left, the total is set to 0 directly; otherwise CalcAmount is called to
        ' recompute it.
        If GridView.RowCount = 0 Then
            TxtTotalall.Value = 0
        Else
            Call CalcAmount()
        End If
        mChkLoop = True
    End Sub

    Private Sub RpVehicle_machineno_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpVehicle_machineno.ButtonClick
        Dim fSearch As New Frm_seekvehiclereg
        ' The search dialog opens at a fixed position and is given this form's name through
        ' LbChkFrom.
        fSearch.Location = New Point(129, 101)
        fSearch.LbChkFrom.Text = Me.Name
        fSearch.ShowDialog(Me)
        ' The dialog returns its choice through the shared myFormParameterStrA. ShowVehicle is
        ' called only when that value is not blank.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowVehicle(myFormParameterStrA)
        End If
        ' KeyPreview is turned off after the dialog returns, whether or not a value came back.
        Me.KeyPreview = False
    End Sub

End Class
