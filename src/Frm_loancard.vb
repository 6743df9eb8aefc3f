Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

' A loan contract (Loancardhead) with its payment lines (Loancarddetail) and guarantors
' (Loancardsecure), as Frm_arcredit is for leasing. Each payment line carries the interest due
' since the line before (with the interest still unpaid then), what was paid of loan and interest,
' and what remains after it; CalcCard works them out in line order from the loan and the rate.
Public Class Frm_loancard
    ''' <summary>
    ''' Rights from Permission, "Y" until a matching row says otherwise. Print and Design have their
    ''' own flags, which PrintData checks again, since F5 and F6 bypass the buttons.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""
    ''' <summary>
    ''' Guard for both grids' CellValueChanged handlers: while it is False they do nothing. Code
    ''' that writes cells itself sets it False first, so its own writes do not start CalcCard or a
    ''' guarantor look-up again. CalcCard and AddSecure restore the value they found; ClearText,
    ''' ShowLoancard, ShowSecure and BtnAddCard set it True when done.
    ''' </summary>
    Private mChkLoop As Boolean = False
    ''' <summary>
    ''' "Y" only after BtnAutorun puts a previewed number in the contract box. WriteData then draws
    ''' the number afresh in its transaction. ClearText and ShowLoancard set it back to "N", so a
    ''' typed or loaded number is never replaced.
    ''' </summary>
    Private mChkrundoc As String = "N"
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    Private Sub Frm_loancard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Language rows are applied, for the payment grid too, before the title is captured. The
        ' rights are read next, and ClearText binds the empty grids and adds three guarantor
        ' lines.
        CreateLanguageFileWithGrid(Me, TabControl, GridControlCard)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub

    Private Sub SetLanguage()
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not (System.IO.File.Exists(mFilename)) Then Exit Sub
        Using sr As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            Dim ln As String = sr.ReadLine()
            ' These lists are emptied only when the file exists, before its rows are read. Their
            ' item texts must begin with a one-digit code, because WriteData stores the first
            ' character and ShowLoancard selects item Val(code) - 1.
            ComboCardstatus.Items.Clear()
            ComboStgroup.Items.Clear()
            ComboInteresttype.Items.Clear()
            ComboPaytype.Items.Clear()
            Do While Not (ln Is Nothing)
                Dim lnArr() As String = Split(ln, ",")
                Dim Objtype = Trim(lnArr(0))
                If Objtype = "LAB" Or Objtype = "BTN" Or Objtype = "CHB" Or Objtype = "TOT" Or Objtype = "GRB" Or Objtype = "TAB" Then ShowLangText(Me, TabControl, ToolTip, lnArr)
                If Objtype = "CMB" Then ShowLangCombo(Me, TabControl, lnArr)
                If Objtype = "FRM" Then ShowLangForm(Me, lnArr)
                If Objtype = "TST" Or Objtype = "TSP" Then ShowLangToolStrip(Me, lnArr)
                ' GRD rows are applied to the payment grid only.
                If Objtype = "GRD" Then ShowLangGrid(Me, GridViewCard, lnArr)
                If Objtype = "MSG" Then
                    If lnArr(1) = "ADD" Then mAddMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "EDT" Then mEditMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "DEL" Then mDeleteMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "WAN" Then mWarningMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "DUP" Then mDupMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "ERR" Then mErrorMsg = ShowLangMSG(lnArr(1), lnArr)
                End If
                ln = sr.ReadLine()
                ' Reading stops at the first blank line or at end of file.
                If Trim(ln).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub

    ' OleDb (type 0) binds "?" by position, so parameters are added in the order of the SQL text.
    Private Function AddSqlParam(ByVal mParamName As String, ByVal mParamValue As Object) As String
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@" & mParamName
        myParam.Value = mParamValue
        myCmd.Parameters.Add(myParam)
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mParamName
    End Function

    ''' <summary>
    ''' Every database action opens its own connection through this, and its caller closes it. myTr
    ''' is reset so that a RunSql outside a transaction gives the command Nothing, not a transaction
    ''' left from an earlier call.
    ''' </summary>
    Private Sub OpenConn()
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
        myTr = Nothing
        myConn.ConnectionString = myStrConn
        myConn.Open()
    End Sub

    ' Runs mSql with the parameters AddSqlParam gave it: a reader into mySqldr, or a statement.
    Private Sub RunSql(ByVal mSql As String, Optional ByVal mRead As Boolean = False)
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = myConn
            .Transaction = myTr
            If mRead Then mySqldr = .ExecuteReader Else .ExecuteNonQuery()
            ' Parameters are cleared after every run, so the AddSqlParam calls for the next
            ' statement start a fresh list. With mRead, the reader stays open in mySqldr and must
            ' be closed before the next command on this connection.
            .Parameters.Clear()
        End With
    End Sub

    ' Fills a table (of mDs when given) from mSql and the parameters AddSqlParam gave it.
    Private Function FillTable(ByVal mSql As String, ByVal mTable As String, Optional ByVal mDs As DataSet = Nothing) As DataTable
        If mDs Is Nothing Then mDs = New DataSet
        myCmd.CommandText = mSql
        myCmd.Connection = myConn
        ' The adapter wraps myCmd and its parameters but sets no transaction. Callers use it only
        ' before any BeginTransaction on the connection: ClearText, ShowLoancard and PrintData.
        ' With mDs given, each call adds one named table to the same DataSet.
        Select Case myDatabasetype
            Case 0 : myAdapter = New OleDbDataAdapter(CType(myCmd, OleDbCommand))
            Case 1 : myAdapter = New SqlDataAdapter(CType(myCmd, SqlCommand))
            Case 2 : myAdapter = New MySqlDataAdapter(CType(myCmd, MySqlCommand))
        End Select
        myAdapter.Fill(mDs, mTable)
        myCmd.Parameters.Clear()
        Return mDs.Tables(mTable)
    End Function

    ''' <summary>
    ''' The log helper for the provider gets the caller's open connection, command and transaction,
    ''' so each call follows OpenConn and BeginTransaction. The contract number identifies the
    ''' entry, and the event codes used are "A", "E", "D", "P" and "S".
    ''' </summary>
    Private Sub SaveLog(ByVal mEvent As String)
        Select Case myDatabasetype
            Case 0
                SaveLogAccess(Me.Text, Me.Name, TxtContractno.Text, mEvent, "", myConn, myCmd, myTr)
            Case 1
                SaveLogSQLServer(Me.Text, Me.Name, TxtContractno.Text, mEvent, "", myConn, myCmd, myTr)
            Case 2
                SaveLogMySQL(Me.Text, Me.Name, TxtContractno.Text, mEvent, "", myConn, myCmd, myTr)
        End Select
    End Sub

    Private Sub CleckPermission()
        Try
            OpenConn()
            ' Usercode and Formname are added in placeholder order, and the reader is closed
            ' before the connection.
            RunSql("Select * From Permission Where Usercode=" & AddSqlParam("Usercode", myUserCode) & " And Formname=" & AddSqlParam("Formname", Me.Name), True)
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' F5 prints and F6 opens the report designer; the other keys behave as on the simpler forms.
    ''' None of these arrive while a grid has the focus.
    ''' </summary>
    Private Sub Frm_loancard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 Then Call SaveData()
            If e.KeyCode = Keys.F3 Then Call DeleteData()
            If e.KeyCode = Keys.F4 Then Call ClearText()
            If e.KeyCode = Keys.F5 Then Call PrintData("P")
            If e.KeyCode = Keys.F6 Then Call PrintData("D")
            If e.KeyCode = Keys.F9 Then Me.Close()
            If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim FRM = New Frm_language
                    FRM.Location = New Point(129, 101)
                    FRM.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub Frm_loancard_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub

    ' The grids take their own keys while they have the focus, as in Frm_arcredit.
    Private Sub Grid_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCard.GotFocus, GridViewSecure.GotFocus
        KeyPreview = False
    End Sub

    Private Sub Grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCard.LostFocus, GridViewSecure.LostFocus
        KeyPreview = True
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Me.Text) = "A" Then Call AddData() Else Call EditData()
    End Sub

    Private Sub AddData()
        ' Add and Edit share WriteData, but each keeps its own right check, so F2 in a mode the
        ' user may not use does nothing.
        If mCanadd = "N" Then Exit Sub
        WriteData("A")
    End Sub

    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        WriteData("E")
    End Sub

    ' The stock item a contract holds is marked out of stock for loan contracts (Arcardtype 3), as
    ' Frm_arcard and Frm_arcredit mark theirs 1 and 2; an empty contract number puts it back.
    Private Sub SetStock(ByVal mStgroup As String, ByVal mRefproduct As String, ByVal mContractno As String)
        ' Val(mStgroup) - 1 indexes both lists. Example: group "2", item "M1", contract "C9" gives
        ' Update Car Set Arcardtype='3', Car_stock='Y', Refproduct='C9' Where Car_machineno='M1'.
        ' An empty contract writes '', 'N' and '' instead. Group "0", "5", a non-number or an
        ' empty item code does nothing. Parameters are added in SQL order.
        Dim mTable() As String = {"Electronic", "Car", "Property", "Other"}
        Dim mKey() As String = {"Electronic_SN", "Car_machineno", "PropertyID", "OtherID"}
        Dim i As Integer = Val(mStgroup) - 1
        If i < 0 Or i > 3 Or Trim(mRefproduct).Length = 0 Then Exit Sub
        RunSql("Update " & mTable(i) & " Set Arcardtype=" & AddSqlParam("Arcardtype", If(mContractno = "", "", "3")) & "," & _
               mTable(i) & "_stock=" & AddSqlParam("Stock", If(mContractno = "", "N", "Y")) & ",Refproduct=" & AddSqlParam("Refproduct", mContractno) & _
               " Where " & mKey(i) & "=" & AddSqlParam("Key", mRefproduct))
    End Sub

    ' mMode "A" inserts a new contract, "E" rewrites the head, the payment lines and the guarantors
    ' of one that exists. The remains are worked out again before they are written.
    Private Sub WriteData(ByVal mMode As String)
        ' Both the contract number and the customer ID are required.
        If Trim(TxtContractno.Text).Length = 0 Or Trim(TxtIDCard.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(If(mMode = "A", mAddMsg, mEditMsg), "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim mSql As String
        Dim i As Integer
        Dim mItem As Integer = 0
        Try
            ' CloseEditor pushes any cell still being edited into the grids, so CalcCard and the
            ' inserts use it.
            GridViewCard.CloseEditor()
            GridViewSecure.CloseEditor()
            ' CalcCard runs before the connection opens, so the stored remains always follow from
            ' the loan, rate and lines as they are now.
            CalcCard()
            OpenConn()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Example: if Docno holds Loancarddocref "LC" and Loancarddocrun 41, the box gets "LC"
            ' followed by RunDigit(42) and the counter becomes 42 inside this transaction. The
            ' number BtnAutorun showed is replaced if another save took it in the meantime. Only
            ' the first Docno row is read.
            If mMode = "A" And myRunDoc = "Y" And mChkrundoc = "Y" Then
                RunSql("Select * From Docno", True)
                If mySqldr.Read() Then
                    TxtContractno.Text = mySqldr.Item("Loancarddocref") & RunDigit(mySqldr.Item("Loancarddocrun") + 1)
                    mySqldr.Close()
                    RunSql("Update Docno Set Loancarddocrun=Loancarddocrun+1")
                End If
                mySqldr.Close()
            End If
            RunSql("Select * From Loancardhead Where Contractno=" & AddSqlParam("Contractno", TxtContractno.Text), True)
            mySqldr.Read()
            ' One test serves both modes: Add stops when the number exists, Edit when it does not.
            ' Example: mode "A" with a row found gives True = True, so the duplicate message shows
            ' and the transaction rolls back.
            If mySqldr.HasRows = (mMode = "A") Then
                MessageBox.Show(If(mMode = "A", mDupMsg, mNotFoundMsg), "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myTr.Rollback()
                myConn.Close()
                Exit Sub
            End If
            ' An edit deletes and inserts again. The old head's group and item are read before the
            ' reader closes, that item is released, and the head, lines and guarantors are
            ' removed. Releasing first means an unchanged item ends up marked again by the
            ' SetStock call after the inserts. A failure rolls back to the old rows.
            If mMode = "E" Then
                Dim mStgroup As String = mySqldr.Item("Stgroup")
                Dim mRefproduct As String = mySqldr.Item("Refproduct")
                mySqldr.Close()
                SetStock(mStgroup, mRefproduct, "")
                RunSql("Delete From Loancardhead Where Contractno=" & AddSqlParam("Contractno", TxtContractno.Text))
                RunSql("Delete From Loancarddetail Where Contractno=" & AddSqlParam("Contractno", TxtContractno.Text))
                RunSql("Delete From Loancardsecure Where Contractno=" & AddSqlParam("Contractno", TxtContractno.Text))
            End If
            mySqldr.Close()
            ' Values follow the column order, which OleDb needs. Combo fields store the first
            ' character of the selected text.
            mSql = "Insert Into Loancardhead (Contractno,Days,IDCard,Artitle,Arname,Cardstatus,Stgroup,Refproduct,Quan,Amount,Price,Down,Loan,"
            mSql &= "Interestrate,Interesttype,Paytype,Paytypedes,Personcode,Personname,Zonecode,Zonedes,Salecode,Saledes,Comments,"
            mSql &= "Personmoneycode,Personmoneyname) Values ("
            mSql &= AddSqlParam("Contractno", TxtContractno.Text) & "," & AddSqlParam("Days", TxtDays.DateTime.Date) & ","
            mSql &= AddSqlParam("IDCard", TxtIDCard.Text) & "," & AddSqlParam("Artitle", TxtArtitle.Text) & "," & AddSqlParam("Arname", TxtArname.Text) & ","
            mSql &= AddSqlParam("Cardstatus", Mid(ComboCardstatus.Text, 1, 1)) & "," & AddSqlParam("Stgroup", Mid(ComboStgroup.Text, 1, 1)) & ","
            mSql &= AddSqlParam("Refproduct", TxtRefproduct.Text) & "," & AddSqlParam("Quan", TxtQuan.Value) & "," & AddSqlParam("Amount", TxtAmount.Value) & ","
            mSql &= AddSqlParam("Price", TxtPrice.Value) & "," & AddSqlParam("Down", TxtDown.Value) & "," & AddSqlParam("Loan", TxtLoan.Value) & ","
            mSql &= AddSqlParam("Interestrate", TxtInterestrate.Value) & "," & AddSqlParam("Interesttype", Mid(ComboInteresttype.Text, 1, 1)) & ","
            mSql &= AddSqlParam("Paytype", Mid(ComboPaytype.Text, 1, 1)) & "," & AddSqlParam("Paytypedes", TxtPaytypedes.Text) & ","
            mSql &= AddSqlParam("Personcode", TxtPersoncode.Text) & "," & AddSqlParam("Personname", TxtPersonname.Text) & ","
            mSql &= AddSqlParam("Zonecode", TxtZonecode.Text) & "," & AddSqlParam("Zonedes", TxtZonedes.Text) & ","
            mSql &= AddSqlParam("Salecode", TxtSalecode.Text) & "," & AddSqlParam("Saledes", TxtSaledes.Text) & ","
            mSql &= AddSqlParam("Comments", TxtComments.Text) & "," & AddSqlParam("Personmoneycode", TxtPersonmoneycode.Text) & ","
            mSql &= AddSqlParam("Personmoneyname", TxtPersonmoneyname.Text) & ")"
            RunSql(mSql)
            ' Lines are numbered 1, 2, … in grid order, whatever Item they had before.
            For i = 0 To GridViewCard.RowCount - 1
                mItem = mItem + 1
                mSql = "Insert Into Loancarddetail (Contractno,Item,Daypay,RefNo,Interest,Loan_pay,Interest_pay,Loan_remain,Interest_remain,Totalremain) Values ("
                mSql &= AddSqlParam("Contractno", TxtContractno.Text) & "," & AddSqlParam("Item", mItem) & ","
                ' & "" turns an empty RefNo (Nothing or DBNull) into "". CellValue below turns
                ' empty amounts into 0.
                mSql &= AddSqlParam("Daypay", GridViewCard.GetRowCellValue(i, "Daypay")) & "," & AddSqlParam("RefNo", GridViewCard.GetRowCellValue(i, "RefNo") & "") & ","
                For Each mField As String In {"Interest", "Loan_pay", "Interest_pay", "Loan_remain", "Interest_remain", "Totalremain"}
                    ' The last field closes the Values list; every other field is followed by a
                    ' comma.
                    mSql &= AddSqlParam(mField, CellValue(GridViewCard, i, mField)) & If(mField = "Totalremain", ")", ",")
                Next
                RunSql(mSql)
            Next
            For i = 0 To GridViewSecure.RowCount - 1
                ' Lines with a blank SecuID are skipped, so the empty lines ClearText adds are not
                ' stored.
                If Trim(GridViewSecure.GetRowCellValue(i, "SecuID") & "") <> "" Then
                    mSql = "Insert Into Loancardsecure (Contractno,SecuID,Secutitle,Secuname,Relations) Values ("
                    mSql &= AddSqlParam("Contractno", TxtContractno.Text) & "," & AddSqlParam("SecuID", GridViewSecure.GetRowCellValue(i, "SecuID") & "") & ","
                    mSql &= AddSqlParam("Secutitle", GridViewSecure.GetRowCellValue(i, "Secutitle") & "") & ","
                    mSql &= AddSqlParam("Secuname", GridViewSecure.GetRowCellValue(i, "Secuname") & "") & ","
                    mSql &= AddSqlParam("Relations", GridViewSecure.GetRowCellValue(i, "Relations") & "") & ")"
                    RunSql(mSql)
                End If
            Next
            ' The item now on the form is marked with this contract. In Add mode nothing was
            ' released before.
            SetStock(Mid(ComboStgroup.Text, 1, 1), TxtRefproduct.Text, TxtContractno.Text)
            SaveLog(mMode)
            myTr.Commit()
            myConn.Close()
            ' After the commit the form is either cleared or reloaded from the database, so it
            ' shows exactly what was stored.
            If myClearText = "Y" Then ClearText() Else ShowLoancard(TxtContractno.Text)
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtContractno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            OpenConn()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            RunSql("Select * From Loancardhead Where Contractno=" & AddSqlParam("Contractno", TxtContractno.Text), True)
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myTr.Rollback()
                myConn.Close()
                Exit Sub
            End If
            ' The item released is the one the stored head points to, not the one on screen. Then
            ' the head, lines and guarantors are removed and "D" is logged, all under one commit.
            Dim mStgroup As String = mySqldr.Item("Stgroup")
            Dim mRefproduct As String = mySqldr.Item("Refproduct")
            mySqldr.Close()
            SetStock(mStgroup, mRefproduct, "")
            RunSql("Delete From Loancardhead Where Contractno=" & AddSqlParam("Contractno", TxtContractno.Text))
            RunSql("Delete From Loancarddetail Where Contractno=" & AddSqlParam("Contractno", TxtContractno.Text))
            RunSql("Delete From Loancardsecure Where Contractno=" & AddSqlParam("Contractno", TxtContractno.Text))
            SaveLog("D")
            myTr.Commit()
            myConn.Close()
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ClearText()
        ' The guard is off while boxes, combos and grids are reset, so no recalculation or look-up
        ' starts.
        mChkLoop = False
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "N"
        TxtContractno.Text = ""
        TxtDays.DateTime = Date.Now
        TxtIDCard.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        ComboCardstatus.SelectedIndex = 0
        ComboStgroup.SelectedIndex = 0
        TxtRefproduct.Text = ""
        TxtQuan.Value = 1
        TxtAmount.Value = 0
        TxtPrice.Value = 0
        TxtDown.Value = 0
        TxtLoan.Value = 0
        TxtInterestrate.Value = 0
        ' The interest type defaults to the second item; every other combo defaults to its first.
        ComboInteresttype.SelectedIndex = 1
        ComboPaytype.SelectedIndex = 0
        TxtPaytypedes.Text = ""
        TxtPersoncode.Text = ""
        TxtPersonname.Text = ""
        TxtZonecode.Text = ""
        TxtZonedes.Text = ""
        TxtSalecode.Text = ""
        TxtSaledes.Text = ""
        TxtPersonmoneycode.Text = ""
        TxtPersonmoneyname.Text = ""
        TxtComments.Text = ""
        Try
            OpenConn()
            ' No contract is expected to have this placeholder number, so each query returns the
            ' table's columns with no rows, and the grids bind to empty tables of the right shape.
            GridControlCard.DataSource = FillTable("Select * From Loancarddetail Where Contractno='XXXBlankXXX'", "Loancarddetail")
            GridControlSecure.DataSource = FillTable("Select * From Loancardsecure Where Contractno='XXXBlankXXX'", "Loancardsecure")
            myConn.Close()
            ' Three empty guarantor lines are ready to fill, and MoveFirst focuses the first of
            ' them.
            For i As Integer = 1 To 3
                AddSecure()
            Next
            GridViewSecure.MoveFirst()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        TabControl.SelectedTab = TabPage1
        TxtContractno.Focus()
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Public, so it can be called from outside this form. An unknown number leaves the form, mode
    ''' included, unchanged.
    ''' </summary>
    Public Sub ShowLoancard(ByVal SeekCode As String)
        Try
            OpenConn()
            RunSql("Select * From Loancardhead Where Contractno=" & AddSqlParam("Contractno", SeekCode), True)
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mChkLoop = False
                Me.Text = SetMode(mFormtext, "Edit")
                mChkrundoc = "N"
                TxtContractno.Text = mySqldr.Item("Contractno")
                ' Only Days is checked for DBNull before it is assigned.
                If Not IsDBNull(mySqldr.Item("Days")) Then TxtDays.DateTime = mySqldr.Item("Days")
                TxtIDCard.Text = mySqldr.Item("IDCard")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                ' Stored codes become indexes. For example, Cardstatus "2" selects index 1, the
                ' second item.
                ComboCardstatus.SelectedIndex = Val(mySqldr.Item("Cardstatus")) - 1
                ComboStgroup.SelectedIndex = Val(mySqldr.Item("Stgroup")) - 1
                TxtRefproduct.Text = mySqldr.Item("Refproduct")
                TxtQuan.Value = mySqldr.Item("Quan")
                TxtAmount.Value = mySqldr.Item("Amount")
                TxtPrice.Value = mySqldr.Item("Price")
                TxtDown.Value = mySqldr.Item("Down")
                TxtLoan.Value = mySqldr.Item("Loan")
                TxtInterestrate.Value = mySqldr.Item("Interestrate")
                ComboInteresttype.SelectedIndex = Val(mySqldr.Item("Interesttype")) - 1
                ComboPaytype.SelectedIndex = Val(mySqldr.Item("Paytype")) - 1
                TxtPaytypedes.Text = mySqldr.Item("Paytypedes")
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersonname.Text = mySqldr.Item("Personname")
                TxtZonecode.Text = mySqldr.Item("Zonecode")
                TxtZonedes.Text = mySqldr.Item("Zonedes")
                TxtSalecode.Text = mySqldr.Item("Salecode")
                TxtSaledes.Text = mySqldr.Item("Saledes")
                TxtComments.Text = mySqldr.Item("Comments")
                TxtPersonmoneycode.Text = mySqldr.Item("Personmoneycode")
                TxtPersonmoneyname.Text = mySqldr.Item("Personmoneyname")
                ' The reader is closed before the grid tables are filled on the same connection.
                ' Lines come back in Item order, so CalcCard chains them as saved.
                mySqldr.Close()
                GridControlCard.DataSource = FillTable("Select * From Loancarddetail Where Contractno=" & AddSqlParam("Contractno", SeekCode) & " Order By Item", "Loancarddetail")
                GridControlSecure.DataSource = FillTable("Select * From Loancardsecure Where Contractno=" & AddSqlParam("Contractno", SeekCode), "Loancardsecure")
                mChkLoop = True
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnSeekCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCard.Click
        Dim FRM = New Frm_seekloancard
        FRM.Location = New Point(129, 101)
        FRM.ShowDialog(Me)
        ' The chosen number is loaded as if it had been typed, and focus returns to the number
        ' box.
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowLoancard(myFormParameterStrA)
        TxtContractno.Focus()
    End Sub

    Private Sub TxtContractno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContractno.Leave
        ' Leaving the box with text loads that contract. If it is not found, the form stays as it
        ' is, so a new number can be saved in Add mode.
        If TxtContractno.Text.Length > 0 Then Call ShowLoancard(TxtContractno.Text)
    End Sub

    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        ' Only previews the number: the box gets Loancarddocref followed by RunDigit of the next
        ' count, but Docno is not changed here. WriteData takes and increments the number at save
        ' time because mChkrundoc is now "Y".
        Try
            OpenConn()
            RunSql("Select * From Docno", True)
            If mySqldr.Read() Then
                TxtContractno.Text = mySqldr.Item("Loancarddocref") & RunDigit(mySqldr.Item("Loancarddocrun") + 1)
                mChkrundoc = "Y"
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        TxtContractno.Focus()
    End Sub

    ' A code typed or picked in its look-up brings its name: customer, staff and zone.
    Private Sub ShowCode(ByVal mTable As String, ByVal mCodeField As String, ByVal mDesField As String, ByVal SeekCode As String, ByVal TxtCode As TextBox, ByVal TxtDes As TextBox, Optional ByVal TxtTitle As TextBox = Nothing)
        Try
            OpenConn()
            ' Table and field names come from the callers' fixed strings; only the code is a
            ' parameter. If nothing is found, the boxes keep what they had. Only Arhistory callers
            ' pass a title box.
            RunSql("Select * From " & mTable & " Where " & mCodeField & "=" & AddSqlParam("SeekCode", SeekCode), True)
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtCode.Text = mySqldr.Item(mCodeField)
                TxtDes.Text = mySqldr.Item(mDesField)
                If TxtTitle IsNot Nothing Then TxtTitle.Text = mySqldr.Item("Artitle")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ' Opens a look-up dialog and returns the key picked ("" when none).
    Private Function SeekDialog(ByVal FRM As Form) As String
        FRM.Location = New Point(129, 101)
        FRM.ShowDialog(Me)
        ' The look-up dialog is expected to leave its pick in myFormParameterStrA.
        Return Trim(myFormParameterStrA)
    End Function

    Private Sub BtnIDCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIDCard.Click
        Dim mCode As String = SeekDialog(New Frm_seekarhistory)
        If mCode.Length > 0 Then ShowCode("Arhistory", "IDCard", "Arname", mCode, TxtIDCard, TxtArname, TxtArtitle)
        TxtIDCard.Focus()
    End Sub

    Private Sub TxtIDCard_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIDCard.Leave
        If TxtIDCard.Text.Length > 0 Then ShowCode("Arhistory", "IDCard", "Arname", TxtIDCard.Text, TxtIDCard, TxtArname, TxtArtitle)
    End Sub

    Private Sub BtnPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPerson.Click, BtnSale.Click, BtnPersonmoney.Click
        ' One handler serves three buttons, and the sender picks the code box; for example,
        ' BtnSale targets TxtSalecode.
        Dim TxtCode As TextBox = If(sender Is BtnSale, TxtSalecode, If(sender Is BtnPersonmoney, TxtPersonmoneycode, TxtPersoncode))
        Dim mCode As String = SeekDialog(New Frm_seekpersoncode)
        ' Both statements after Then run only when a code was picked. The Leave handler is called
        ' directly with the code box as sender, so it finds the matching name box.
        If mCode.Length > 0 Then TxtCode.Text = mCode : TxtPersoncode_Leave(TxtCode, EventArgs.Empty)
        TxtCode.Focus()
    End Sub

    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave, TxtSalecode.Leave, TxtPersonmoneycode.Leave
        Dim TxtCode As TextBox = CType(sender, TextBox)
        ' All three codes are looked up in the Personcode table. The name goes to TxtSaledes,
        ' TxtPersonmoneyname or TxtPersonname, depending on the box.
        Dim TxtName As TextBox = If(TxtCode Is TxtSalecode, TxtSaledes, If(TxtCode Is TxtPersonmoneycode, TxtPersonmoneyname, TxtPersonname))
        If TxtCode.Text.Length > 0 Then ShowCode("Personcode", "Personcode", "Personname", TxtCode.Text, TxtCode, TxtName)
    End Sub

    Private Sub BtnZone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZone.Click
        Dim mCode As String = SeekDialog(New Frm_seekzonecode)
        If mCode.Length > 0 Then ShowCode("Zonecode", "Zonecode", "Zonedes", mCode, TxtZonecode, TxtZonedes)
        TxtZonecode.Focus()
    End Sub

    Private Sub TxtZonecode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtZonecode.Leave
        If TxtZonecode.Text.Length > 0 Then ShowCode("Zonecode", "Zonecode", "Zonedes", TxtZonecode.Text, TxtZonecode, TxtZonedes)
    End Sub

    ' The stock item held as security, looked up in the table of its group (1 to 4).
    Private Sub BtnSeekRefdoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekRefdoc.Click
        Dim FRM As Form = Nothing
        ' The first character of the stock group picks the look-up form. Any other value opens
        ' none.
        Select Case Mid(ComboStgroup.Text, 1, 1)
            Case "1" : FRM = New Frm_seekelectronic
            Case "2" : FRM = New Frm_seekcar
            Case "3" : FRM = New Frm_seekproperty
            Case "4" : FRM = New Frm_seekother
        End Select
        If FRM Is Nothing Then Exit Sub
        Dim mCode As String = SeekDialog(FRM)
        If mCode.Length > 0 Then TxtRefproduct.Text = mCode
        TxtRefproduct.Focus()
    End Sub

    Private Sub TxtQuan_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQuan.Leave, TxtAmount.Leave
        ' Price is quantity times unit amount, e.g. 2 × 15,000 = 30,000. Loan changes only when
        ' Price or Down is left.
        TxtPrice.Value = TxtQuan.Value * TxtAmount.Value
    End Sub

    Private Sub TxtPrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrice.Leave, TxtDown.Leave
        ' Loan is price less the down payment, e.g. 30,000 − 5,000 = 25,000. CalcCard starts its
        ' chain from this.
        TxtLoan.Value = TxtPrice.Value - TxtDown.Value
    End Sub

    Private Function CellValue(ByVal mView As DevExpress.XtraGrid.Views.Grid.GridView, ByVal mRow As Integer, ByVal mField As String) As Decimal
        ' Nothing and DBNull read as 0. Any other value goes through CDec, so a cell that is not
        ' numeric throws.
        Dim mValue As Object = mView.GetRowCellValue(mRow, mField)
        If mValue Is Nothing OrElse IsDBNull(mValue) Then Return 0
        Return CDec(mValue)
    End Function

    ' Works out each payment line from the one before it (the first from the loan and the
    ' contract date): the interest due is the rate on the loan still owed (per day, month or year
    ' as Interesttype says; a year counts its days over 365 as in Frm_arcredit) plus the interest
    ' left unpaid; "4 = custom" keeps the interest typed in the line. What remains is what was owed
    ' less what was paid.
    Private Sub CalcCard()
        Dim mLoanremain As Decimal = TxtLoan.Value
        Dim mInterestremain As Decimal = 0
        Dim mLastday As Date = TxtDays.DateTime.Date
        Dim mDays As Integer
        Dim mInterest As Decimal
        ' The guard is switched off so the SetRowCellValue calls below do not start CalcCard again
        ' from CellValueChanged.
        Dim mLoop As Boolean = mChkLoop
        mChkLoop = False
        For i As Integer = 0 To GridViewCard.RowCount - 1
            ' A line without a valid date counts 0 days and leaves the previous date as the start
            ' for the next line.
            If IsDate(GridViewCard.GetRowCellValue(i, "Daypay")) Then
                mDays = DateDiff(DateInterval.Day, mLastday, CDate(GridViewCard.GetRowCellValue(i, "Daypay")))
                mLastday = CDate(GridViewCard.GetRowCellValue(i, "Daypay")).Date
            Else
                mDays = 0
            End If
            Select Case Mid(ComboInteresttype.Text, 1, 1)
                ' Type "1": rate per day. Example: 10,000 owed at 0.05 over 30 days gives 10,000 ×
                ' 0.05 / 100 × 30 = 150.00, plus the unpaid interest carried from the line before.
                Case "1" : mInterest = Math.Round(mLoanremain * TxtInterestrate.Value / 100 * mDays, 2, MidpointRounding.AwayFromZero) + mInterestremain
                ' Type "3": example 10,000 owed at 12 over 30 days gives 10,000 × 12 / 100 × 30 /
                ' 365 = 98.6301…, which rounds to 98.63.
                Case "3" : mInterest = Math.Round(mLoanremain * TxtInterestrate.Value / 100 * mDays / 365, 2, MidpointRounding.AwayFromZero) + mInterestremain
                ' The typed interest is taken as the whole amount due; unpaid interest from
                ' earlier lines is not added.
                Case "4" : mInterest = CellValue(GridViewCard, i, "Interest")
                ' Any other type, "2" included, charges the rate once per line whatever the days.
                ' Example: 10,000 at 1 gives 100.00 plus carried interest.
                Case Else : mInterest = Math.Round(mLoanremain * TxtInterestrate.Value / 100, 2, MidpointRounding.AwayFromZero) + mInterestremain
            End Select
            ' Continuing the type "2" example: paying 1,000 of loan and 100 of interest leaves
            ' Loan_remain 9,000, Interest_remain 0 and Totalremain 9,000, so the next line charges
            ' 90.00. Paying only 60 of interest leaves 40 to be added to the next line's interest.
            mLoanremain = mLoanremain - CellValue(GridViewCard, i, "Loan_pay")
            mInterestremain = mInterest - CellValue(GridViewCard, i, "Interest_pay")
            GridViewCard.SetRowCellValue(i, GridViewCard.Columns("Item"), i + 1)
            GridViewCard.SetRowCellValue(i, GridViewCard.Columns("Interest"), mInterest)
            GridViewCard.SetRowCellValue(i, GridViewCard.Columns("Loan_remain"), mLoanremain)
            GridViewCard.SetRowCellValue(i, GridViewCard.Columns("Interest_remain"), mInterestremain)
            GridViewCard.SetRowCellValue(i, GridViewCard.Columns("Totalremain"), mLoanremain + mInterestremain)
        Next
        ' The caller's guard value is restored, so BtnAddCard, which turned it off, still finds it
        ' off.
        mChkLoop = mLoop
    End Sub

    Private Sub BtnCalitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalitem.Click
        GridViewCard.CloseEditor()
        CalcCard()
    End Sub

    Private Sub GridViewCard_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewCard.CellValueChanged
        If mChkLoop = False Then Exit Sub
        ' Only pay dates and paid amounts start a recalculation, matched on the column's Name. An
        ' Interest typed under type "4" waits for BtnCalitem or a save.
        If e.Column.Name = "Loan_pay" Or e.Column.Name = "Interest_pay" Or e.Column.Name = "Daypay" Then CalcCard()
    End Sub

    ' A new payment line on the pay date of today, with nothing paid yet.
    Private Sub BtnAddCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddCard.Click
        ' The guard stays off while the new line is filled, so one CalcCard runs at the end
        ' instead of one per cell. The zeros are Decimal, like CellValue's results.
        mChkLoop = False
        GridViewCard.AddNewRow()
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Daypay"), Date.Now.Date)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("RefNo"), "")
        For Each mField As String In {"Interest", "Loan_pay", "Interest_pay", "Loan_remain", "Interest_remain", "Totalremain"}
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns(mField), 0D)
        Next
        CalcCard()
        mChkLoop = True
    End Sub

    Private Sub BtnDeleteCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteCard.Click
        ' Removing a line re-chains every line after it, since each starts from the one before.
        GridViewCard.DeleteRow(GridViewCard.FocusedRowHandle)
        CalcCard()
    End Sub

    Private Sub AddSecure()
        ' The caller's guard value is kept, so ClearText's three calls do not turn it on. The
        ' cells get "" so that none is left empty.
        Dim mLoop As Boolean = mChkLoop
        mChkLoop = False
        GridViewSecure.AddNewRow()
        For Each mField As String In {"SecuID", "Secutitle", "Secuname", "Relations"}
            GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns(mField), "")
        Next
        mChkLoop = mLoop
    End Sub

    Private Sub BtnAdditemlike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemlike.Click
        AddSecure()
    End Sub

    Private Sub BtnDeleteitemlike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteitemlike.Click
        ' Guarantors take no part in the calculation, so removing one needs no recalculation.
        GridViewSecure.DeleteRow(GridViewSecure.FocusedRowHandle)
    End Sub

    Private Sub RpSecuID_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpSecuID.ButtonClick
        ' The button in the SecuID cell opens the customer look-up and fills the focused line.
        Dim mCode As String = SeekDialog(New Frm_seekarhistory)
        If mCode.Length > 0 Then Call ShowSecure(mCode)
    End Sub

    Private Sub GridViewSecure_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewSecure.CellValueChanged
        If mChkLoop = False Then Exit Sub
        ' A typed ID is looked up, and & "" turns Nothing into "". ShowSecure switches the guard
        ' off while it writes SecuID back, so this handler is not entered again.
        If e.Column.Name = "SecuID" Then Call ShowSecure(e.Value & "")
    End Sub

    ' Puts the guarantor's customer record in the focused guarantor line.
    Private Sub ShowSecure(ByVal SeekCode As String)
        Try
            OpenConn()
            RunSql("Select * From Arhistory Where IDCard=" & AddSqlParam("IDCard", SeekCode), True)
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mChkLoop = False
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("SecuID"), mySqldr.Item("IDCard"))
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secutitle"), mySqldr.Item("Artitle"))
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secuname"), mySqldr.Item("Arname"))
                mChkLoop = True
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub PrintData(ByVal mChkprintdata As String)
        ' "P" needs the print right; anything else is treated as design and needs the design
        ' right.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim myDs As New DataSet
        Try
            Cursor.Current = Cursors.WaitCursor
            OpenConn()
            ' All three tables go into one DataSet under their own names, each filtered by the
            ' contract number on screen.
            For Each mTable As String In {"Loancardhead", "Loancarddetail", "Loancardsecure"}
                FillTable("Select * From " & mTable & " Where Contractno=" & AddSqlParam("Contractno", TxtContractno.Text), mTable, myDs)
            Next
            ' Only printing needs a stored head; the designer opens even with empty tables, so the
            ' layout can still be edited.
            If mChkprintdata = "P" And myDs.Tables("Loancardhead").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(myReportPath & "\Rep_loancard.mrt")
            myReport.Compile()
            ' The company and user values are set after Compile, through the compiled report.
            myReport("Companyname") = myCompanyName
            myReport("Companyaddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            myReport.RegData(myDs)
            If mChkprintdata = "P" Then myReport.Show() Else myReport.Design()
            ' The log row, "P" for print or "S" for design, is written in its own short
            ' transaction after Show or Design is called.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            SaveLog(If(mChkprintdata = "P", "P", "S"))
            myTr.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
End Class
