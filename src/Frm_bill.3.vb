' Localizes the bill form from a per-form text file, reads the current user's permission row to
' switch off toolbar actions, resets the entry screen to add mode with empty detail and payment
' grids, and sends a save to add or edit. The class-level connection, command, adapter and reader
' objects are rebuilt for the provider chosen by myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL)
' before each database step. CleckPermission fills the mCan* flags that SaveData checks later.
' ClearText writes the mode into the caption through SetMode, and SaveData reads it back through
' ChkMode. mChkLoop is lowered while the controls are being reset and raised again afterwards.
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each line of the language file is comma separated, and its first field picks the handler, so
    ''' "MSG,ERR,..." stores text into mErrorMsg while "GRDP,..." relabels the payment grid. If the
    ''' file is missing the method returns before any list is emptied, so the designer-time combo
    ''' items stay in place.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mFilename As String
        Dim MyStreamReader As System.IO.StreamReader
        Dim mRecord As String
        Dim mType As String
        Dim mText() As String

        mFilename = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(mFilename) = False Then
            Exit Sub
        End If

        ' The five item lists are emptied only once the file is known to exist. This lets the
        ' file's records supply their entries without duplicating any existing ones.
        Me.ComboArtype.Items.Clear()
        Me.ComboCardtype.Items.Clear()
        Me.ComboTaxtype.Items.Clear()
        Me.RpPayby.Items.Clear()
        Me.RpPaytype.Items.Clear()

        MyStreamReader = System.IO.File.OpenText(mFilename)
        Try
            mRecord = MyStreamReader.ReadLine
            Do Until mRecord Is Nothing
                mText = Split(mRecord, ",")
                mType = Trim(mText(0))
                If mType = "LAB" Or mType = "BTN" Or mType = "CHB" Or mType = "TOT" Or mType = "GRB" Or mType = "TAB" Then
                    Call ShowLangText(Me, Me.TabControl, Me.ToolTip, mText)
                End If
                If mType = "RBT" Then
                    Call ShowLangRadio(Me, Me.TabControl, mText)
                End If
                If mType = "CMB" Then
                    Call ShowLangCombo(Me, Me.TabControl, mText)
                End If
                If mType = "FRM" Then
                    Call ShowLangForm(Me, mText)
                End If
                If mType = "TST" Or mType = "TSP" Then
                    Call ShowLangToolStrip(Me, mText)
                End If
                If mType = "GRD" Then
                    Call ShowLangGrid(Me, Me.GridViewDetail, mText)
                End If
                If mType = "GRDRP" Then
                    Call ShowLangRpComboEdit(Me, Me.RpPaytype, mText)
                End If

                If mType = "GRDP" Then
                    Call ShowLangGrid(Me, Me.GridViewPay, mText)
                End If
                If mType = "GRDRPP" Then
                    Call ShowLangRpComboEdit(Me, Me.RpPayby, mText)
                End If
                If mType = "MSG" Then
                    ' The second field chooses which message variable receives the text, and an
                    ' unknown code is ignored. A repeated code overwrites the earlier text, so the
                    ' last matching line wins.
                    If mText(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(mText(1), mText)
                    End If
                    If mText(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(mText(1), mText)
                    End If
                    If mText(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(mText(1), mText)
                    End If
                    If mText(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(mText(1), mText)
                    End If
                    If mText(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(mText(1), mText)
                    End If
                    If mText(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(mText(1), mText)
                    End If
                    If mText(1) = "WAN3" Then
                        mWarningMsg3 = ShowLangMSG(mText(1), mText)
                    End If
                    If mText(1) = "WAN4" Then
                        mWarningMsg4 = ShowLangMSG(mText(1), mText)
                    End If
                    If mText(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mText(1), mText)
                    End If
                    If mText(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mText(1), mText)
                    End If
                    If mText(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mText(1), mText)
                    End If
                End If
                mRecord = MyStreamReader.ReadLine
                ' The first blank or whitespace-only line ends reading, and any records after it
                ' are ignored. At end of file ReadLine gives Nothing, Trim turns that into an
                ' empty string, and the loop stops the same way.
                If Trim(mRecord).Length = 0 Then
                    mRecord = Nothing
                End If
            Loop
            MyStreamReader.Close()
        Finally
            ' Dispose runs in Finally, so the file is released even when a ShowLang handler throws
            ' partway through the file.
            If Not MyStreamReader Is Nothing Then MyStreamReader.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Builds a provider-specific connection and command and reads the Permission row matching the
    ''' current user and this form's Name. A myDatabasetype outside 0 to 2 leaves the previous
    ''' objects in place.
    ''' </summary>
    Private Sub CleckPermission()

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        Dim mSQL As String = ""
        Dim mFormname As String

        mFormname = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then Call .close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mParamUser As String = "@Usercode"
            Dim mParamForm As String = "@Formname"
            ' OleDb binds "?" placeholders by position, not by name, so the two AddWithValue calls
            ' below must stay in the same order as the placeholders in the SQL: user first, then
            ' form.
            If myDatabasetype = 0 Then
                mParamUser = "?"
                mParamForm = "?"
            End If
            mSQL = "Select * From Permission Where Usercode=" & mParamUser & " "
            mSQL = mSQL & "And Formname=" & mParamForm

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                ' Appending "" turns a Nothing user code into an empty string, so a parameter
                ' value is always supplied.
                .Parameters.AddWithValue("@Usercode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", mFormname & "")
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used. When no row exists the mCan* flags keep their
            ' previous values and every toolbar button stays enabled.
            Call mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper()
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper()
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper()
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper()
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper()
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper()

                ' The flags are upper-cased first, so "n" also disables. Save is switched off only
                ' when both add and edit are denied, because SaveData serves both modes.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then Call myConn.Close()
            End If
            Call myConn.Close()
        Catch ex As Exception
            ' The message is prefixed with mErrorMsg, which holds the language-file text only if
            ' SetLanguage ran before this method.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Call myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Returns the form to add mode. The caption mode set here is what ChkMode reads in SaveData.
    ''' Setting SelectedIndex to 0 requires each combo to hold at least one item, otherwise an
    ''' ArgumentOutOfRangeException is raised.
    ''' </summary>
    Private Sub ClearText()

        mChkLoop = False
        Me.Text = SetMode(mFormtext, "Add")
        Me.TxtDocno.Enabled = True
        Me.ComboArtype.Enabled = True
        Me.TxtRefNo.Text = ""
        Me.TxtDays.DateTime = Date.Now
        Me.TxtContractno.Text = ""
        Me.TxtIDCard.Text = ""
        Me.TxtArtitle.Text = ""
        Me.TxtArname.Text = ""
        Me.TxtAraddr1.Text = ""
        Me.TxtAraddr2.Text = ""
        Me.TxtArtel.Text = ""
        Me.ComboTaxtype.SelectedIndex = 0
        ' The tax rate starts from the global default myTaxrate rather than zero, unlike the
        ' totals below.
        Me.TxtTaxrate.Value = myTaxrate
        Me.ComboArtype.SelectedIndex = 0
        Me.ComboCardtype.SelectedIndex = 0
        Me.TxtDocno.Text = ""
        Me.TxtTotalpay.Value = 0
        Me.TxtTotalreduce.Value = 0
        Me.TxtReduceclose.Value = 0
        Me.TxtTotalamount.Value = 0
        Me.TxtTotaltrade.Value = 0
        Me.TxtTotaltax.Value = 0
        Me.TxtTotalall.Value = 0
        Me.TxtDepositmoney.Value = 0
        Me.TxtRealpay.Value = 0
        Me.TxtUsercode.Text = myUserCode
        Me.TxtUsername.Text = myUserName
        Me.TxtComments.Text = ""
        Me.TxtTaxcalc.Value = 0
        Me.TxtLoanpay.Value = 0
        Me.TxtInterrespay.Value = 0
        mChkrundoc = "N"
        mChkruntemp = "N"
        ' SetTemp rebinds both grids to new empty tables, which discards any detail and payment
        ' rows from the previous document.
        Call SetTemp()
        Me.TabControl.SelectedTab = Me.TabPage1
        Me.TxtRefNo.Focus()
        mChkLoop = True
    End Sub
    Private Sub SetTemp()
        mChkLoop = False
        Dim MyDataset As DataSet
        Dim j As Integer
        Dim mSql As String

        Select Case (myDatabasetype)
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlClient.MySqlConnection
        End Select

        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then Call .close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The RefNo value is meant to match no row, so Fill returns an empty table that still
            ' carries the Billdetail columns for the grid to bind to.
            mSql = "Select * From Billdetail  Where RefNo='XXXBlankXXX'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    End With
                Case 1
                    myAdapter = New SqlDataAdapter
                    With myAdapter
                        .SelectCommand = New SqlCommand(mSql, myConn)
                    End With
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    With myAdapter
                        .SelectCommand = New MySqlClient.MySqlCommand(mSql, myConn)
                    End With
            End Select

            MyDataset = New DataSet
            Call myAdapter.Fill(MyDataset, "Billdetail")
            Me.GridControlDetail.DataSource = MyDataset.Tables("Billdetail")


            ' The same empty-table technique applies to Billpay. The named columns set in the loop
            ' below must exist in this table.
            mSql = "Select * From Billpay  Where RefNo='XXXBlankXXX'"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    End With
                Case 1
                    myAdapter = New SqlDataAdapter
                    With myAdapter
                        .SelectCommand = New SqlCommand(mSql, myConn)
                    End With
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    With myAdapter
                        .SelectCommand = New MySqlClient.MySqlCommand(mSql, myConn)
                    End With
            End Select

            MyDataset = New DataSet
            Call myAdapter.Fill(MyDataset, "Billpay")
            Me.GridControlPay.DataSource = MyDataset.Tables("Billpay")

            ' Prefills 24 payment rows numbered 1 to 24, each with blank method and account
            ' fields, a zero amount and today's date. Users therefore edit existing rows instead
            ' of adding new ones.
            For j = 1 To 24
                Call GridViewPay.AddNewRow()
                Call GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Itempay"), j)
                Call GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Payby"), "")
                Call GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paypart"), "")
                Call GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Accnumber"), "")
                ' CStr formats the date with the current culture, so the stored text follows the
                ' machine's regional settings.
                Call GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Accdays"), CStr(Now.Date))
                Call GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paybymoney"), 0.0)
            Next j
            ' MoveFirst puts focus back on row 1, because AddNewRow left the last row focused.
            Call GridViewPay.MoveFirst()
            Call myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' mChkLoop is restored here in Finally, so it is raised again even when a query fails.
            ' Calling Close on an already closed connection does nothing, so the repeated close is
            ' harmless.
            mChkLoop = True
            Call myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    ''' <summary>
    ''' Returns without saving when both add and edit are denied. Otherwise ChkMode reads the mode
    ''' from the caption: "A" goes to AddData, and any other value goes to EditData.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If
        If ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If
    End Sub

End Class
