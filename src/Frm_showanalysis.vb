Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

''' <summary>
''' An overview of the cards shown on the form: contracts and their sums by card type and card status
''' (Arcardhead, Arcredithead), and by month of the year given the contracts made and the instalments
''' received (View_arcard, View_arcredit, Status 'Y' by Daypay). Card type 1 is the fixed-rate card,
''' 2 the reducing-balance card.
''' </summary>
Public Class Frm_showanalysis
    ''' <summary>
    ''' Error prefix shown before the exception text in ShowData's message box; SetLanguage replaces
    ''' it when the language file has a MSG line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    ''' <summary>
    ''' Order matters: captions are set before the first query runs, and the year box gets the
    ''' current year so that ShowData, called last, has a number to parse.
    ''' </summary>
    Private Sub Frm_showanalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        TxtYear.Text = Year(Date.Now.Date)
        Call ShowData()
    End Sub

    Private Sub SetLanguage()
        ' The language file is the form's name plus .ns in the Language folder under the program's
        ' start folder; when it is absent the built-in captions and message stay.
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not (System.IO.File.Exists(mFilename)) Then Exit Sub
        Using sr As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            Dim ln As String = sr.ReadLine()
            Do While Not (ln Is Nothing)
                Dim lnArr() As String = Split(ln, ",")
                Dim Objtype = Trim(lnArr(0))
                If Objtype = "LAB" Or Objtype = "TAB" Then ShowLangText(Me, TabControl, ToolTip, lnArr)
                If Objtype = "FRM" Then ShowLangForm(Me, lnArr)
                If Objtype = "TST" Or Objtype = "TSP" Then ShowLangToolStrip(Me, lnArr)
                If Objtype = "MSG" Then
                    If lnArr(1) = "ERR" Then mErrorMsg = ShowLangMSG(lnArr(1), lnArr)
                End If
                ln = sr.ReadLine()
                ' Trim of Nothing gives an empty string, so the loop ends at end of file or at the
                ' first blank line; lines after a blank line are never read.
                If Trim(ln).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub

    ' OleDb (type 0) binds "?" by position, so parameters are added in the order of the SQL text.
    Private Function SqlParam(ByVal mValue As Object) As String
        Dim myParam As Object = myCmd.CreateParameter()
        ' Names are built from the current count, so four calls on one command give @p0 to @p3;
        ' the command must start with no parameters, which ShowData's fresh command provides.
        myParam.ParameterName = "@p" & myCmd.Parameters.Count
        myParam.Value = mValue
        myCmd.Parameters.Add(myParam)
        If myDatabasetype = 0 Then Return "?"
        Return myParam.ParameterName
    End Function

    Private Sub Frm_showanalysis_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into Tab so it moves focus to the next control; F5 reloads the tables
        ' and F9 closes the form.
        If e.KeyCode = Keys.Enter Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.F5 Then Call ShowData()
        If e.KeyCode = Keys.F9 Then Me.Close()
        ' Ctrl+L shows Frm_language modally, passing this form's name through the shared
        ' myFormParameterStrA; nothing happens when myVersion is SS.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim FRM As New Frm_language
                FRM.Location = New Point(129, 101)
                FRM.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_showanalysis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripShow.Click
        Call ShowData()
    End Sub

    ''' <summary>
    ''' Builds a fresh connection, command and adapter for the configured database type, then fills
    ''' two tables of one DataSet from that same command by changing its CommandText between fills.
    ''' </summary>
    Private Sub ShowData()
        Dim mSql As String
        Dim iYear As Integer
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
                myAdapter = New OleDbDataAdapter(DirectCast(myCmd, OleDbCommand))
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
                myAdapter = New SqlDataAdapter(DirectCast(myCmd, SqlCommand))
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myAdapter = New MySqlDataAdapter(DirectCast(myCmd, MySqlCommand))
        End Select
        Try
            Cursor.Current = Cursors.WaitCursor
            iYear = CInt(TxtYear.Text)
            ' Years above 2500 are lowered by 543 before use, so 2567 typed in queries 2024, while
            ' 2024 is used as is.
            If iYear > 2500 Then iYear = iYear - 543
            myConn.ConnectionString = myStrConn
            myConn.Open()
            myCmd.Connection = myConn
            Dim ds As New DataSet
            mSql = "Select '1' As Cardtype, Cardstatus, Count(Contractno) As Amount, Sum(Loan) As Sumloan, Sum(Totalall) As Sumtotalall From Arcardhead Group By Cardstatus "
            mSql &= "Union All Select '2' As Cardtype, Cardstatus, Count(Contractno) As Amount, Sum(Loan) As Sumloan, Sum(Totalall) As Sumtotalall From Arcredithead Group By Cardstatus "
            myCmd.CommandText = mSql & "Order By Cardtype, Cardstatus"
            myAdapter.Fill(ds, "Cardstatus")
            ' One row per new contract (Contracts 1) and per instalment received (Items 1), summed by
            ' card type and month.
            mSql = "Select Cardtype, Months, Sum(Contracts) As Contracts, Sum(Loan) As Sumloan, Sum(Items) As Items, Sum(Paymoney) As Sumpaymoney From ("
            ' SqlParam appends each parameter while the text is built, so the four year values
            ' land in the same left-to-right order as their placeholders, as positional OleDb
            ' binding needs.
            mSql &= "Select '1' As Cardtype, Month(Days) As Months, 1 As Contracts, Loan, 0 As Items, 0 As Paymoney From Arcardhead Where Year(Days)=" & SqlParam(iYear) & " "
            mSql &= "Union All Select '2', Month(Days), 1, Loan, 0, 0 From Arcredithead Where Year(Days)=" & SqlParam(iYear) & " "
            mSql &= "Union All Select '1', Month(Daypay), 0, 0, 1, Paymoney From View_arcard Where Status='Y' And Year(Daypay)=" & SqlParam(iYear) & " "
            mSql &= "Union All Select '2', Month(Daypay), 0, 0, 1, Paymoney From View_arcredit Where Status='Y' And Year(Daypay)=" & SqlParam(iYear) & ") t "
            ' Worked case: two type '1' contracts dated in March and one paid type '1' instalment
            ' in March give one row with Months 3, Contracts 2, Items 1 and the loan and payment
            ' totals.
            myCmd.CommandText = mSql & "Group By Cardtype, Months Order By Cardtype, Months"
            myAdapter.Fill(ds, "Months")
            ' Both grids are bound only after both fills succeed, so a failure in either query
            ' leaves the grids showing their earlier data.
            GridStatus.DataSource = ds.Tables("Cardstatus")
            GridMonth.DataSource = ds.Tables("Months")
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
