' Supports a tax bill form: it fills customer fields from a card or credit contract, looks up a
' person's code and name, and previews, prints or designs the bill report. Each database routine
' builds provider objects that match myDatabasetype (0 OLE DB, 1 SQL Server, 2 MySQL), sets the
' shared myConn to myStrConn and opens it, then runs parameterised queries through the shared
' myCmd and mySqldr. PrintData fills a DataSet from View_billtax for the current document number
' and hands it to a Stimulsoft report. It then writes an access-log row inside a transaction, with
' "P" for print and "S" for design.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient


Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up one contract by SeekCode, reading from Arcardhead when ChkFrm is empty and from
    ''' Arcredithead otherwise. The address and phone then come from Arhistory through the
    ''' contract's ID card. When myDatabasetype is not 0, 1 or 2, the objects already held in myConn
    ''' and myCmd are reused.
    ''' </summary>
    Private Sub ShowCard(ByVal SeekCode As String, ByVal ChkFrm As String)
        Dim RsTmp As String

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
        Try

            ' An empty code returns after the connection and command objects have been replaced
            ' but before anything is opened.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()

                .ConnectionString = myStrConn

                .Open()
            End With

            ' ChkFrm sets the combo, and the combo's index then chooses the table, so the query
            ' always agrees with what the combo shows.
            If ChkFrm = "" Then
                ComboCardtype.SelectedIndex = 0
            Else
                ComboCardtype.SelectedIndex = 1
            End If

            If ComboCardtype.SelectedIndex = 0 Then
                RsTmp = "Select * From Arcardhead  Where Contractno=@Contractno "
            Else
                RsTmp = "Select * From Arcredithead  Where Contractno=@Contractno "
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = RsTmp
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", SeekCode)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is used; HasRows tells whether the query returned
            ' anything at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' A contract whose Artype is "N" asks the user to confirm; answering No closes the
                ' reader and connection and leaves every field as it was.
                If mySqldr.Item("Artype") = "N" Then
                    If MessageBox.Show(mWarningMsg5, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        mySqldr.Close()
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                TxtContractno.Text = mySqldr.Item("Contractno")
                TxtIDCard.Text = mySqldr.Item("IDCard")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                ' Taxtype is stored one-based while the combo index is zero-based, so a Taxtype of
                ' 2 selects index 1.
                ComboTaxtype.SelectedIndex = mySqldr.Item("Taxtype") - 1
                ' The reader has to be closed here because the same connection and command run the
                ' history query next.
                mySqldr.Close()

                RsTmp = "Select * From Arhistory  Where IDcard=@IDcard "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = RsTmp
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@IDcard", TxtIDCard.Text)
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtAraddr1.Text = mySqldr.Item("Araddr1")
                    ' Araddr2 and Artel go through ToString, so a null column shows as empty text.
                    TxtAraddr2.Text = mySqldr.Item("Araddr2").ToString()
                    TxtArtel.Text = mySqldr.Item("Artel").ToString()
                End If
                mySqldr.Close()
            End If

            TxtIDCard.Focus()
            ' Closing a reader that is already closed has no effect; this call also covers the
            ' path where no contract row was found.
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception

            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' "P" previews the bill, and it needs mCanprint not to be "N".
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")

    End Sub

    ''' <summary>
    ''' "D" opens the report designer, and it needs mCandesign not to be "N".
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

    ''' <summary>
    ''' Only the connection is replaced here; a command of the matching provider is created later
    ''' for the log write.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)   '*---- Print Data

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

        Dim MyMRTReport As New Stimulsoft.Report.StiReport

        Dim ReportPath As String = ""
        Dim MybillData As String = ""
        Dim mMybillData As DataSet
        Dim Mbahtpay As Decimal

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()

                .ConnectionString = myStrConn

                .Open()
            End With

            MybillData = "Select * From View_billtax  Where Docno=@Docno "

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(MybillData, myConn)

                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(MybillData, myConn)

                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(MybillData, myConn)

            End Select
            ' The document number comes from TxtDocno, so that box must hold a saved document
            ' before printing.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)

            mMybillData = New DataSet
            myAdapter.Fill(mMybillData, "View_billtax")

            ' Only print mode stops when no rows are found; design mode goes on with an empty
            ' table so the layout can still be edited.
            If mChkprintdata = "P" Then
                If mMybillData.Tables("View_billtax").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            If mMybillData.Tables("View_billtax").Rows.Count > 0 Then
                ' The first row's Totalall is rounded to two places with Math.Round's default
                ' round-half-to-even, so 10.125 becomes 10.12. With no rows, Mbahtpay stays 0.
                Mbahtpay = Math.Round(mMybillData.Tables("View_billtax").Rows(0)("Totalall"), 2)
            End If
            ReportPath = myReportPath & "\Rep_billtax.mrt"

            With MyMRTReport
                .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                ' The layout file Rep_billtax.mrt is read from myReportPath.
                .Load(ReportPath)
                .Compile()

                ' Company details and the user name are assigned after Compile, on the compiled
                ' report, through its Item indexer.
                .Item("Companyname") = myCompanyName
                .Item("Companybranchcode") = myCompanyBranchcode
                .Item("Companyaddr") = myCompanyAddr1 & myCompanyAddr2
                .Item("Companytax") = myCompanyTax
                .Item("Companytel") = myCompanyTel
                .Item("Printname") = myUserName

                ' The amount in words uses ThaiBaht when the language is TH. Otherwise EngBaht
                ' receives the amount as a string along with the main and sub currency names.
                If myLanguage = "TH" Then
                    .Item("Thaibaht") = ThaiBaht(Mbahtpay)
                Else
                    .Item("Thaibaht") = EngBaht(CStr(Mbahtpay), myMaincurrency, mySubcurrency)
                End If

                ' The DataSet is registered with its table named View_billtax, which the report
                ' layout looks for.
                .RegData(mMybillData)
                If mChkprintdata = "P" Then
                    .Show()
                Else
                    .Design()
                End If

            End With

            ' The log row is written only after Show or Design returns, and only when nothing
            ' above has thrown. The action code is "P" for print and "S" for design, and each
            ' provider has its own SaveLog routine that shares this connection, command and
            ' transaction.
            Select Case myDatabasetype
                Case 0
                    myCmd = New OleDbCommand
                    Dim myTrans As OleDbTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTrans)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTrans)
                    End If

                    myTrans.Commit()

                Case 1
                    myCmd = New SqlCommand
                    Dim myTrans As SqlTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTrans)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTrans)
                    End If

                    myTrans.Commit()

                Case 2
                    myCmd = New MySqlCommand
                    Dim myTrans As MySqlTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTrans)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTrans)
                    End If

                    myTrans.Commit()
            End Select

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Finally also runs on the early Exit Sub when no rows are found, so the cursor is
            ' always reset and the connection closed.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub GridViewDetail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.GotFocus
        ' Turning KeyPreview off while the grid has focus keeps form-level key handling from
        ' catching keys meant for the grid; LostFocus turns it back on.
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewDetail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub BtnSeekUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekUser.Click
        ' The search dialog is modal and returns its choice through the shared
        ' myFormParameterStrA; a blank or whitespace-only value counts as no selection.
        Dim myMicrocode As New Frm_seekpersoncode
        myMicrocode.Location = New Point(129, 101)
        myMicrocode.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPerson(myFormParameterStrA)
        End If
        TxtUsercode.Focus()
    End Sub

    Private Sub TxtUsercode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUsercode.Leave
        ' Leaving the box with a non-blank code looks it up, which normalises the code and fills
        ' in the name.
        If Trim(TxtUsercode.Text).Length > 0 Then
            ShowPerson(TxtUsercode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fills the code and name from the first Personcode row that matches. When nothing matches,
    ''' the typed code and the current name stay as they were.
    ''' </summary>
    Private Sub ShowPerson(ByVal SeekCode As String)
        Dim RsTmp As String = ""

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
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()

                .ConnectionString = myStrConn

                .Open()
            End With

            RsTmp = "Select * From Personcode Where Personcode=@Personcode "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = RsTmp
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", SeekCode)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtUsercode.Text = mySqldr.Item("Personcode")
                TxtUsername.Text = mySqldr.Item("Personname")
            End If

            mySqldr.Close()
            myConn.Close()
            ' mChkLoop is set after any lookup that did not throw, whether or not a row was found.
            mChkLoop = True
        Catch ex As Exception

            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        ' mChkrundoc is set to "Y" before RunRefdoc runs, and focus then moves to TxtDays.
        mChkrundoc = "Y"
        Call RunRefdoc()
        TxtDays.Focus()
    End Sub

End Class
