' Builds an overdue-payment warning list for either card contracts (Arcardhead, View_arcard) or
' credit contracts (Arcredithead, View_arcredit) and sends the rows the user ticks to the
' Rep_warning report. A search reads contracts with Cardstatus '1' that match the search text,
' looks up a product description for each, and then reads the unpaid rows dated on or before
' TxtToday. Only contracts with a first such row whose Item is above zero are kept, with a count,
' a first and last due date and a total amount. Every database method rebuilds the shared myConn,
' myCmd, myAdapter and mySqldr objects for myDatabasetype, then opens and closes the connection
' itself. On load the form applies the language file, then reads permissions, then clears the
' inputs.
Imports Stimulsoft.Report
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class Frm_printwaring
    ''' <summary>
    ''' Permission flags default to "Y", so a user with no Permission row for this form keeps full
    ''' rights; CleckPermission overwrites them with the stored values in upper case.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Default message texts; SetLanguage replaces any of them for which the language file has a
    ''' matching MSG line.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ลูกหนี้รายนี้ไม่มียอดค้างชำระโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    ''' <summary>
    ''' Class-level loop counters; i is shared by ShowArcard, ShowArcredit, PrintData and
    ''' ChkAll_CheckedChanged, and n by the inner due-date loops, so none of these loops may call
    ''' another of them.
    ''' </summary>
    Dim j, i, n, x, y As Integer
    ''' <summary>
    ''' Prepares a value for embedding inside single quotes in SQL text by doubling each quote, so
    ''' O'Neil becomes O''Neil; for MySQL (type 2) backslashes are doubled first, so a\b becomes
    ''' a\\b. Nothing becomes an empty string through the concatenation.
    ''' </summary>
    Private Function SqlQuote(ByVal mValue As Object) As String
        Dim mText As String = mValue & ""
        If myDatabasetype = 2 Then mText = Replace(mText, "\", "\\")
        Return Replace(mText, "'", "''")
    End Function
    ''' <summary>
    ''' Keyboard shortcuts: Enter and Down move focus forward with Tab, Up moves back with
    ''' Shift+Tab, F4 clears, F5 prints, F6 opens the designer, F9 closes and F12 passes the caption
    ''' through SwitchMode.
    ''' </summary>
    Private Sub Frm_printwaring_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim f As New Frm_language
                f.Location = New System.Drawing.Point(129, 101)
                f.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Swallows the Enter character after KeyDown has already turned it into a Tab, so the key is
    ''' not processed a second time.
    ''' </summary>
    Private Sub Frm_printwaring_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Order matters: the language file must be applied before mFormtext saves the caption, and
    ''' ClearText runs last so the grid and combo are set up after permissions are known.
    ''' </summary>
    Private Sub Frm_printwaring_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Reads the per-form language file line by line and sends each comma-separated line to a
    ''' handler chosen by its first field; if the file is missing, the designer texts and default
    ''' messages stay.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mFilePath As String = System.Windows.Forms.Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(mFilePath) = False Then Exit Sub
        Using objReader As System.IO.StreamReader = System.IO.File.OpenText(mFilePath)
            Dim sLine As String
            sLine = objReader.ReadLine()
            ' The card-type combo is emptied as soon as the file opens, so its entries come only
            ' from what the line handlers add.
            ComboCardtype.Items.Clear()
            Do Until sLine Is Nothing
                Dim sSplit() As String = Split(sLine, ",")
                Dim strName As String = Trim(sSplit(0))
                If strName = "LAB" Or strName = "BTN" Or strName = "CHB" Or strName = "TOT" Or strName = "GRB" Or strName = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, sSplit)
                ElseIf strName = "FRM" Then
                    Call ShowLangForm(Me, sSplit)
                ElseIf strName = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, sSplit)
                ElseIf strName = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, sSplit)
                ElseIf strName = "GRD" Then
                    Call ShowLangGrid(Me, GridView, sSplit)
                ElseIf strName = "TST" Or strName = "TSP" Then
                    Call ShowLangToolStrip(Me, sSplit)
                ElseIf strName = "MSG" Then
                    ' MSG lines carry the message key in the second field, so each MSG line must
                    ' have at least two fields.
                    If sSplit(1) = "ADD" Then mAddMsg = ShowLangMSG(sSplit(1), sSplit)
                    If sSplit(1) = "EDT" Then mEditMsg = ShowLangMSG(sSplit(1), sSplit)
                    If sSplit(1) = "DEL" Then mDeleteMsg = ShowLangMSG(sSplit(1), sSplit)
                    If sSplit(1) = "WAN" Then mWarningMsg = ShowLangMSG(sSplit(1), sSplit)
                    If sSplit(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(sSplit(1), sSplit)
                    If sSplit(1) = "DUP" Then mDupMsg = ShowLangMSG(sSplit(1), sSplit)
                    If sSplit(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(sSplit(1), sSplit)
                    If sSplit(1) = "ERR" Then mErrorMsg = ShowLangMSG(sSplit(1), sSplit)
                End If
                sLine = objReader.ReadLine()
                ' Reading stops at end of file, because Trim of Nothing gives an empty string, and
                ' also at the first blank line, so any lines after a blank line are ignored.
                If Trim(sLine).Length = 0 Then Exit Do
            Loop
            objReader.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Reads this user's row for this form from Permission and applies it; only the Print and
    ''' Design tool items are disabled here, and PrintData checks the same flags again because F5
    ''' and F6 reach it without the tool items.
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
        Dim mSql As String
        Dim vFormname As String = Me.Name
        mSql = ""
        Try
            With myConn
                ' State 1 is ConnectionState.Open; an open shared connection is closed before its
                ' connection string is reset.
                If .State = 1 Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Permission Where Usercode='" & SqlQuote(myUserCode) & "' "
            mSql = mSql & "And Formname='" & SqlQuote(vFormname) & "'"
            With myCmd
                .CommandType = CommandType.Text  'กำหนดให้จะใช้คำสั่ง Text ธรรมดา or Procedure
                .CommandText = mSql  'เป็น SQL.
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching Permission row is used; when there is none the defaults stay
            ' "Y".
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If mySqldr IsNot Nothing AndAlso Not mySqldr.IsClosed Then mySqldr.Close()
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Resets both dates to now, empties the name and search text, ticks ChkAll and reloads the
    ''' empty grid layout before the combo is set back to its first entry (card contracts).
    ''' </summary>
    Private Sub ClearText()
        TxtToday.DateTime = Date.Now
        TxtDayend.DateTime = Date.Now
        TxtName.Text = ""
        TxtDessort.Text = ""
        ChkAll.Checked = True
        ProgressBar.Value = 0
        ' The grid must be bound to the aliased column layout before any search or print reads its
        ' Selectprint column.
        Call SetTemp()
        ComboCardtype.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Binds the grid to an Arcardhead table with the extra columns the search fills in, so the
    ''' grid columns exist before any search has run.
    ''' </summary>
    Private Sub SetTemp()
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
        Dim mSql As String = ""
        Dim mDataset As DataSet
        Dim mrow As DataRow
        Try
            With myConn
                If .State = 1 Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Selectprint, Descript, Totalremain, Datelinebegin and Datelineend are aliases of
            ' existing columns; they give the DataTable columns of those names, each with the type
            ' of its source column, for the search methods to fill.
            mSql = "Select Arcardhead.*, IDCard As Selectprint, IDCard As Descript, Payround As Totalremain, "
            mSql = mSql & " Days As Datelinebegin, Days As Datelineend "
            mSql = mSql & " From Arcardhead Where Cardstatus='XXXXBLANKXXX' "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            mDataset = New DataSet
            myAdapter.Fill(mDataset, "Card")
            GridControl.DataSource = mDataset.Tables("Card")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the person lookup dialog; the chosen code comes back in myFormParameterStrA, and a
    ''' blank value means nothing was chosen.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim mNewFrm As New Frm_seekpersoncode
        mNewFrm.Location = New System.Drawing.Point(129, 101)
        mNewFrm.ShowDialog(Me)
        ' The name is only looked up when a code came back.
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowPersoncode(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Fills TxtName with the title and name of the given person code; if no row matches, the
    ''' current text is kept.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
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
        Dim mSql As String
        mSql = ""
        Try

            With myConn
                If .State = 1 Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Personcode Where Personcode='" & SqlQuote(SeekCode) & "' "
            With myCmd
                .CommandType = CommandType.Text  'กำหนดให้จะใช้คำสั่ง Text ธรรมดา or Procedure
                .CommandText = mSql  'เป็น SQL.
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' A space joins Persontitle and Personname.
                TxtName.Text = mySqldr.Item("Persontitle") & " " & mySqldr.Item("Personname")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Ticking ChkAll before the search marks the rows shown now; new rows are created with
    ''' Selectprint "Y" anyway.
    ''' </summary>
    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        ChkAll.Checked = True
        ' Index 0 searches card contracts and index 1 searches credit contracts; any other index
        ' does nothing.
        Select Case ComboCardtype.SelectedIndex
            Case 0
                Call ShowArcard(TxtDessort.Text)
            Case 1
                Call ShowArcredit(TxtDessort.Text)
        End Select
    End Sub
    ''' <summary>
    ''' Builds the warning rows for card contracts: for each matching contract it fills a new row
    ''' with the contract data, a product description chosen by Stgroup, and the count, amount and
    ''' first and last due dates of its unpaid rows dated on or before TxtToday.
    ''' </summary>
    Private Sub ShowArcard(ByVal mDes As String)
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
        Dim mSql As String = ""
        Dim mDataset, mDataCode, mDsBookPC As DataSet
        Dim mrow As DataRow
        Dim mProduct As Integer
        Dim SDate, EDate As Integer
        Try
            With myConn
                If .State = 1 Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select Arcardhead.*, IDCard As Selectprint, IDCard As Descript, Payround As Totalremain, "
            mSql = mSql & " Days As Datelinebegin, Days As Datelineend "
            mSql = mSql & " From Arcardhead Where Cardstatus='1' "
            ' The search text is matched as a substring of the contract number, the ID card or the
            ' name; an empty text matches every contract with Cardstatus '1'.
            mSql = mSql & " And (Contractno Like '%" & SqlQuote(mDes) & "%' "
            mSql = mSql & " Or IDCard Like '%" & SqlQuote(mDes) & "%' "
            mSql = mSql & " Or Arname Like '%" & SqlQuote(mDes) & "%') "
            mSql = mSql & " Order by Contractno "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            ' The same query fills two DataSets: mDataCode keeps the source rows, and mDataset is
            ' emptied right after so that only its column layout is reused for the output rows.
            mDataset = New DataSet
            myAdapter.Fill(mDataset, "Card")
            mDataCode = New DataSet
            myAdapter.Fill(mDataCode, "Card")
            ' DataSet.Clear removes rows but keeps the tables and columns, so NewRow below still
            ' has every aliased column.
            mDataset.Clear()

            ProgressBar.Value = 0
            ProgressBar.Maximum = mDataCode.Tables("Card").Rows.Count
            For i = 0 To mDataCode.Tables("Card").Rows.Count - 1
                ' The new row is filled first and added only at the end, after the overdue check;
                ' a contract with no qualifying rows is dropped.
                mrow = mDataset.Tables("Card").NewRow
                mrow("Selectprint") = "Y"
                mrow("Contractno") = mDataCode.Tables("Card").Rows(i).Item("Contractno")
                mrow("IDCard") = mDataCode.Tables("Card").Rows(i).Item("IDCard")
                mrow("Days") = mDataCode.Tables("Card").Rows(i).Item("Days")
                mrow("Artitle") = mDataCode.Tables("Card").Rows(i).Item("Artitle")
                mrow("Arname") = mDataCode.Tables("Card").Rows(i).Item("Arname")
                mrow("Payround") = mDataCode.Tables("Card").Rows(i).Item("Payround")
                ' Stgroup picks the product table: "1" Electronic, "2" Car, "3" Property and "4"
                ' Other, each keyed by Refproduct; a missing product gives an empty Descript, and
                ' any other Stgroup leaves Descript unset.
                If mDataCode.Tables("Card").Rows(i).Item("Stgroup") = "1" Then
                    mSql = "Select * From Electronic "
                    mSql = mSql & " Where Electronic_SN='" & SqlQuote(mDataCode.Tables("Card").Rows(i).Item("Refproduct")) & "' "
                    With myCmd
                        .CommandType = CommandType.Text  'กำหนดให้จะใช้คำสั่ง Text ธรรมดา or Procedure
                        .CommandText = mSql  'เป็น SQL.
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mrow("Descript") = mySqldr.Item("Electronic_part")
                    Else
                        mrow("Descript") = ""
                    End If
                    mySqldr.Close()
                ElseIf mDataCode.Tables("Card").Rows(i).Item("Stgroup") = "2" Then
                    mSql = "Select * From Car "
                    mSql = mSql & " Where Car_machineno='" & SqlQuote(mDataCode.Tables("Card").Rows(i).Item("Refproduct")) & "' "
                    With myCmd
                        .CommandType = CommandType.Text  'กำหนดให้จะใช้คำสั่ง Text ธรรมดา or Procedure
                        .CommandText = mSql  'เป็น SQL.
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mrow("Descript") = mySqldr.Item("Car_part")
                    Else
                        mrow("Descript") = ""
                    End If
                    mySqldr.Close()
                ElseIf mDataCode.Tables("Card").Rows(i).Item("Stgroup") = "3" Then
                    mSql = "Select * From Property "
                    mSql = mSql & " Where PropertyID='" & SqlQuote(mDataCode.Tables("Card").Rows(i).Item("Refproduct")) & "' "
                    With myCmd
                        .CommandType = CommandType.Text  'กำหนดให้จะใช้คำสั่ง Text ธรรมดา or Procedure
                        .CommandText = mSql  'เป็น SQL.
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mrow("Descript") = mySqldr.Item("Property_part")
                    Else
                        mrow("Descript") = ""
                    End If
                    mySqldr.Close()
                ElseIf mDataCode.Tables("Card").Rows(i).Item("Stgroup") = "4" Then
                    mSql = "Select * From Other "
                    mSql = mSql & " Where OtherID='" & SqlQuote(mDataCode.Tables("Card").Rows(i).Item("Refproduct")) & "' "
                    With myCmd
                        .CommandType = CommandType.Text  'กำหนดให้จะใช้คำสั่ง Text ธรรมดา or Procedure
                        .CommandText = mSql  'เป็น SQL.
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mrow("Descript") = mySqldr.Item("Other_part")
                    Else
                        mrow("Descript") = ""
                    End If
                    mySqldr.Close()
                End If
                ' The progress bar is reused for the inner due-date loop, so the outer position is
                ' saved in mProduct and restored afterwards together with the outer maximum.
                mProduct = ProgressBar.Value
                ProgressBar.Value = 0
                SDate = 0
                EDate = 0
                ' Unpaid (Status 'N') rows for this contract dated on or before TxtToday, in
                ' Dateline order, so row 0 is the earliest due date and the last row is the
                ' latest.
                mSql = "Select * From View_arcard  "
                mSql = mSql & " Where ContractNo = '" & SqlQuote(mDataCode.Tables("Card").Rows(i).Item("Contractno")) & "' "
                mSql = mSql & " And  Dateline <=  " & SeekDate(TxtToday.DateTime) & " "
                mSql = mSql & " And Status = 'N' "
                mSql = mSql & " Order By Dateline "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                End Select
                mDsBookPC = New DataSet
                myAdapter.Fill(mDsBookPC, "Card")
                ProgressBar.Maximum = mDsBookPC.Tables("Card").Rows.Count
                ' Datelinebegin is taken from row 0 and Datelineend from the last row; with a
                ' single row both come from that row, and with no rows both stay unset and SDate
                ' stays 0.
                For n = 0 To mDsBookPC.Tables("Card").Rows.Count - 1
                    If n = 0 Then
                        SDate = mDsBookPC.Tables("Card").Rows(n).Item("Item")
                        mrow("Datelinebegin") = mDsBookPC.Tables("Card").Rows(n).Item("Dateline")
                    End If
                    If n = mDsBookPC.Tables("Card").Rows.Count - 1 Then
                        EDate = mDsBookPC.Tables("Card").Rows(n).Item("Item")
                        mrow("Datelineend") = mDsBookPC.Tables("Card").Rows(n).Item("Dateline")
                    End If
                    ProgressBar.Value = n
                Next n
                ProgressBar.Maximum = mDataCode.Tables("Card").Rows.Count
                ProgressBar.Value = mProduct
                ' SDate is the Item of the earliest unpaid row, so a contract is kept only when
                ' that row exists and its Item is above zero.
                If SDate > 0 Then
                    ' Quan counts the unpaid overdue rows, so a paid instalment between them is
                    ' not counted. For three such rows with Payround 1,500, Totalremain
                    ' becomes 4,500.
                    mrow("Quan") = mDsBookPC.Tables("Card").Rows.Count
                    mrow("Totalremain") = mDataCode.Tables("Card").Rows(i).Item("Payround") * mDsBookPC.Tables("Card").Rows.Count
                    mDataset.Tables("Card").Rows.Add(mrow)
                End If
                ' The outer progress shows the index of the contract just processed, and the loop
                ' ends by filling the bar before binding the grid.
                ProgressBar.Value = i
            Next
            ProgressBar.Value = ProgressBar.Maximum
            GridControl.DataSource = mDataset.Tables("Card")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Does the same work as ShowArcard for credit contracts, reading Arcredithead and
    ''' View_arcredit and using Monthpayment in place of Payround.
    ''' </summary>
    Private Sub ShowArcredit(ByVal mDes As String)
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
        Dim mSql As String = ""
        Dim mDataset, mDataCode, mDsBookPC As DataSet
        Dim mrow As DataRow
        Dim mProduct As Integer
        Dim SDate, EDate As Integer
        Try
            With myConn
                If .State = 1 Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Monthpayment is aliased both as Totalremain and as Payround, so the output table has
            ' the same column names that the grid and PrintData expect from the card search.
            mSql = "Select Arcredithead.*, IDCard As Selectprint, IDCard As Descript,  Monthpayment As Totalremain, "
            mSql = mSql & " Days As Datelinebegin, Days As Datelineend, Monthpayment As Payround "
            mSql = mSql & " From Arcredithead Where Cardstatus='1' "
            mSql = mSql & " And (Contractno Like '%" & SqlQuote(mDes) & "%' "
            mSql = mSql & " Or IDCard Like '%" & SqlQuote(mDes) & "%' "
            mSql = mSql & " Or Arname Like '%" & SqlQuote(mDes) & "%') "
            mSql = mSql & " Order by Contractno "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            mDataset = New DataSet
            myAdapter.Fill(mDataset, "Card")
            mDataCode = New DataSet
            myAdapter.Fill(mDataCode, "Card")
            mDataset.Clear()

            ProgressBar.Value = 0
            ProgressBar.Maximum = mDataCode.Tables("Card").Rows.Count
            For i = 0 To mDataCode.Tables("Card").Rows.Count - 1
                mrow = mDataset.Tables("Card").NewRow
                mrow("Selectprint") = "Y"
                mrow("Contractno") = mDataCode.Tables("Card").Rows(i).Item("Contractno")
                mrow("Days") = mDataCode.Tables("Card").Rows(i).Item("Days")
                mrow("IDCard") = mDataCode.Tables("Card").Rows(i).Item("IDCard")
                mrow("Artitle") = mDataCode.Tables("Card").Rows(i).Item("Artitle")
                mrow("Arname") = mDataCode.Tables("Card").Rows(i).Item("Arname")
                ' The per-period amount shown as Payround comes from Monthpayment.
                mrow("Payround") = mDataCode.Tables("Card").Rows(i).Item("Monthpayment")
                If mDataCode.Tables("Card").Rows(i).Item("Stgroup") = "1" Then
                    mSql = "Select * From Electronic "
                    mSql = mSql & " Where Electronic_SN='" & SqlQuote(mDataCode.Tables("Card").Rows(i).Item("Refproduct")) & "' "
                    With myCmd
                        .CommandType = CommandType.Text  'กำหนดให้จะใช้คำสั่ง Text ธรรมดา or Procedure
                        .CommandText = mSql  'เป็น SQL.
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mrow("Descript") = mySqldr.Item("Electronic_part")
                    Else
                        mrow("Descript") = ""
                    End If
                    mySqldr.Close()
                ElseIf mDataCode.Tables("Card").Rows(i).Item("Stgroup") = "2" Then
                    mSql = "Select * From Car "
                    mSql = mSql & " Where Car_machineno='" & SqlQuote(mDataCode.Tables("Card").Rows(i).Item("Refproduct")) & "' "
                    With myCmd
                        .CommandType = CommandType.Text  'กำหนดให้จะใช้คำสั่ง Text ธรรมดา or Procedure
                        .CommandText = mSql  'เป็น SQL.
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mrow("Descript") = mySqldr.Item("Car_part")
                    Else
                        mrow("Descript") = ""
                    End If
                    mySqldr.Close()
                ElseIf mDataCode.Tables("Card").Rows(i).Item("Stgroup") = "3" Then
                    mSql = "Select * From Property "
                    mSql = mSql & " Where PropertyID='" & SqlQuote(mDataCode.Tables("Card").Rows(i).Item("Refproduct")) & "' "
                    With myCmd
                        .CommandType = CommandType.Text  'กำหนดให้จะใช้คำสั่ง Text ธรรมดา or Procedure
                        .CommandText = mSql  'เป็น SQL.
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mrow("Descript") = mySqldr.Item("Property_part")
                    Else
                        mrow("Descript") = ""
                    End If
                    mySqldr.Close()
                ElseIf mDataCode.Tables("Card").Rows(i).Item("Stgroup") = "4" Then
                    mSql = "Select * From Other "
                    mSql = mSql & " Where OtherID='" & SqlQuote(mDataCode.Tables("Card").Rows(i).Item("Refproduct")) & "' "
                    With myCmd
                        .CommandType = CommandType.Text  'กำหนดให้จะใช้คำสั่ง Text ธรรมดา or Procedure
                        .CommandText = mSql  'เป็น SQL.
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mrow("Descript") = mySqldr.Item("Other_part")
                    Else
                        mrow("Descript") = ""
                    End If
                    mySqldr.Close()
                End If

                mProduct = ProgressBar.Value
                ProgressBar.Value = 0
                SDate = 0
                EDate = 0
                mSql = "Select * From View_arcredit "
                mSql = mSql & " Where ContractNo = '" & SqlQuote(mDataCode.Tables("Card").Rows(i).Item("Contractno")) & "' "
                mSql = mSql & " And  Dateline <=  " & SeekDate(TxtToday.DateTime) & " "
                mSql = mSql & " And Status = 'N' "
                mSql = mSql & " Order By Dateline "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                End Select
                mDsBookPC = New DataSet
                myAdapter.Fill(mDsBookPC, "Card")
                ProgressBar.Maximum = mDsBookPC.Tables("Card").Rows.Count
                For n = 0 To mDsBookPC.Tables("Card").Rows.Count - 1
                    If n = 0 Then
                        SDate = mDsBookPC.Tables("Card").Rows(n).Item("Item")
                        mrow("Datelinebegin") = mDsBookPC.Tables("Card").Rows(n).Item("Dateline")
                    End If
                    If n = mDsBookPC.Tables("Card").Rows.Count - 1 Then
                        EDate = mDsBookPC.Tables("Card").Rows(n).Item("Item")
                        mrow("Datelineend") = mDsBookPC.Tables("Card").Rows(n).Item("Dateline")
                    End If
                    ProgressBar.Value = n
                Next n
                ProgressBar.Maximum = mDataCode.Tables("Card").Rows.Count
                ProgressBar.Value = mProduct
                ' The same rules as ShowArcard apply here. The contract is kept only when SDate is
                ' above zero, and the amount is Monthpayment times the number of unpaid overdue rows.
                If SDate > 0 Then
                    mrow("Quan") = mDsBookPC.Tables("Card").Rows.Count
                    mrow("Totalremain") = mDataCode.Tables("Card").Rows(i).Item("Monthpayment") * mDsBookPC.Tables("Card").Rows.Count
                    mDataset.Tables("Card").Rows.Add(mrow)
                End If
                ProgressBar.Value = i
            Next
            ProgressBar.Value = ProgressBar.Maximum
            GridControl.DataSource = mDataset.Tables("Card")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub
    ''' <summary>
    ''' Builds a report DataSet from the grid rows whose Selectprint is "Y" and either shows the
    ''' Rep_warning report ("P") or opens it in the designer (any other value).
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' Without permission the method returns silently, with no message.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim mSql As String = ""
        Dim mDataset As DataSet
        Dim mrow As DataRow
        Dim Report As New StiReport
        Dim myReportFile As String = myReportPath & "\Rep_warning.mrt"

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = 1 Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Only the column layout of this query is used; Thaibaht and Engbaht are aliases of
            ' IDCard, so they are text columns that receive the amount written out in words.
            mSql = "Select Contractno,Days,IDCard,Artitle,Arname,Payround,Quan, IDCard As Descript, Payround As Totalremain, "
            mSql = mSql & " Days As Datelinebegin, Days As Datelineend, IDCard As Thaibaht, IDCard As Engbaht "
            mSql = mSql & " From Arcardhead Where Cardstatus='XXXBLANKXXX' "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            mDataset = New DataSet
            myAdapter.Fill(mDataset, "Card")
            ' GridView row indexes follow the grid's current display order, so the report rows
            ' come out in that order and any grid filter limits what is printed.
            For i = 0 To GridView.RowCount - 1
                If GridView.GetRowCellValue(i, GridView.Columns("Selectprint")) = "Y" Then
                    mrow = mDataset.Tables("Card").NewRow
                    mrow("Contractno") = GridView.GetRowCellValue(i, GridView.Columns("Contractno"))
                    mrow("Days") = GridView.GetRowCellValue(i, GridView.Columns("Days"))
                    mrow("IDCard") = GridView.GetRowCellValue(i, GridView.Columns("IDCard"))
                    mrow("Artitle") = GridView.GetRowCellValue(i, GridView.Columns("Artitle"))
                    mrow("Arname") = GridView.GetRowCellValue(i, GridView.Columns("Arname"))
                    mrow("Payround") = GridView.GetRowCellValue(i, GridView.Columns("Payround"))
                    mrow("Descript") = GridView.GetRowCellValue(i, GridView.Columns("Descript"))
                    mrow("Datelinebegin") = GridView.GetRowCellValue(i, GridView.Columns("Datelinebegin"))
                    mrow("Datelineend") = GridView.GetRowCellValue(i, GridView.Columns("Datelineend"))
                    mrow("Quan") = GridView.GetRowCellValue(i, GridView.Columns("Quan"))
                    mrow("Totalremain") = GridView.GetRowCellValue(i, GridView.Columns("Totalremain"))
                    ' The amount in words is derived from the grid's Totalremain value through
                    ' ThaiBaht, and EngBaht also takes the main and sub currency names.
                    mrow("Thaibaht") = ThaiBaht(GridView.GetRowCellValue(i, GridView.Columns("Totalremain")))
                    mrow("Engbaht") = EngBaht(GridView.GetRowCellValue(i, GridView.Columns("Totalremain")), myMaincurrency, mySubcurrency)
                    mDataset.Tables("Card").Rows.Add(mrow)
                End If
            Next i
            ' An empty selection only blocks printing; the designer still opens with an empty
            ' table so the layout can be edited.
            If mChkprintdata = "P" Then
                If mDataset.Tables("Card").Rows.Count = 0 Then
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            ' The script language is set before loading and the report is compiled before its
            ' variables are assigned through the report indexer.
            Report.ScriptLanguage = StiReportLanguageType.VB
            Report.Load(myReportFile)
            Report.Compile()
            ' Report variables carry the company details, the printing user, both dates and the
            ' chosen person name into the layout.
            Report("Companyname") = myCompanyName
            Report("Printname") = myUserName
            Report("CompanyAddr1") = myCompanyAddr1
            Report("CompanyAddr2") = myCompanyAddr2
            Report("Companytel") = myCompanyTel
            Report("mDays") = TxtToday.DateTime
            Report("mDayend") = TxtDayend.DateTime
            Report("mName") = TxtName.Text
            ' The DataSet is registered under its table name "Card", which the report's data
            ' source must use.
            Report.RegData(mDataset)
            myConn.Close()
            ' Show previews the report and Design opens the designer; either way the connection
            ' has already been closed, because the report only reads the registered DataSet.
            If mChkprintdata = "P" Then
                Report.Show()
            Else
                Report.Design()
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The wait cursor is always reset and the connection closed, whether the report
            ' opened, the selection was empty or an error was shown.
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Moving the focused row away and back makes the grid post the checkbox edit to the row, so
    ''' Selectprint already holds the new value when PrintData or ChkAll reads it.
    ''' </summary>
    Private Sub RpSelectprint_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RpSelectprint.CheckedChanged
        Dim mindex As Integer = GridView.FocusedRowHandle
        GridView.MoveNext()
        GridView.FocusedRowHandle = mindex
        GridView.CloseEditor()
    End Sub
    ''' <summary>
    ''' Sets Selectprint to "Y" or "N" on every grid row to match ChkAll; it runs only when the
    ''' check state changes.
    ''' </summary>
    Private Sub ChkAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAll.CheckedChanged
        For i = 0 To GridView.RowCount - 1
            If ChkAll.Checked = True Then
                GridView.SetRowCellValue(i, GridView.Columns("Selectprint"), "Y")
            Else
                GridView.SetRowCellValue(i, GridView.Columns("Selectprint"), "N")
            End If
        Next i
    End Sub
End Class
