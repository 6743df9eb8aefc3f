' Handles printing, report design, grid editing and keyboard shortcuts for a document entry form.
' PrintData opens a connection of the kind chosen by myDatabasetype and loads the View_open rows
' for the document number in TxtDocno. It binds them, with company and user values, to the
' Rep_open.mrt Stimulsoft report, then writes an access log entry inside a transaction. Grid cell
' edits trigger vehicle or location lookups and amount recalculation only while mChkLoop is True.
' Function keys run save, delete, clear, print, design, close and mode switching, and the form and
' the grid take turns handling keys through KeyPreview.
Imports System.Math
Imports System.IO
Imports DevComponents.DotNetBar
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository

Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

#Region "Data Element"
#End Region
#Region "Print Section"
    ''' <summary>
    ''' The toolbar Print button passes "P", which shows the filled report and stops with a message
    ''' when no rows are found.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    ''' <summary>
    ''' "D" opens the report designer instead and skips the empty-result check.
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' mChkprintdata is "P" for preview, and any other value means design. Each mode is gated by
    ''' its own permission flag, and a value of "N" returns without doing anything.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        'made 1/11/2012
        'Edit 11/07/2013 รับระบบภาษาอื่น
        'Edit 15/12/2016 Multi database
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        '1.declare database object
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection
            Case 1 : myConn = New SqlConnection
            Case 2 : myConn = New MySqlConnection
        End Select

        Dim CrReport As New Stimulsoft.Report.StiReport
        Dim myReportfile As String = myReportPath & "\Rep_open.mrt"
        Dim sql As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor

            '2.open Database Connection 
            With myConn
                ' A connection left open from earlier use is closed first so its connection string
                ' can be reassigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '3.Select Data Section
            sql = "Select * From View_open" _
            & " Where Docno=@Docno "

            '4.Create DataAdapter Object Section
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    ' OleDb takes positional "?" placeholders, so the named marker is replaced.
                    ' The parameter added next is then bound by position, even though it keeps its
                    ' name.
                    myAdapter.SelectCommand = New OleDbCommand(Replace(sql, "@Docno", "?"), myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(sql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(sql, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)

            '5.Dataset Fill Command Section 
            Dim myDataset As New DataSet
            ' The dataset table is named View_open here, and that is the name the report sees the
            ' data under after RegData.
            myAdapter.Fill(myDataset, "View_open")

            If mChkprintdata = "P" Then
                ' Only preview stops when there are no rows. Design goes on with an empty dataset
                ' so the layout can still be edited. Exiting inside Try still runs Finally.
                If myDataset.Tables("View_open").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            CrReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            CrReport.Load(myReportfile)
            ' The report variables are assigned after Compile, so they are set on the compiled
            ' report instance.
            CrReport.Compile()
            CrReport.Item("Companyname") = myCompanyName
            CrReport.Item("Companyaddr") = myCompanyAddr1 & " " & myCompanyAddr2
            CrReport.Item("Companytel") = myCompanyTel
            CrReport.Item("Printname") = myUserName

            ' The amount in words is built from TxtTotalall only when the language is Thai. Every
            ' other language gets an empty string.
            If myLanguage = "TH" Then
                CrReport.Item("Thaibaht") = ThaiBaht(TxtTotalall.Value)
            Else
                CrReport.Item("Thaibaht") = ""
            End If
            CrReport.RegData(myDataset)

            '6.CR Report Command 
            If mChkprintdata = "P" Then
                CrReport.Show()
            Else
                CrReport.Design()
            End If

            ' After the report is shown, an access log row is written in a ReadCommitted
            ' transaction on the same open connection. The action code is "P" for print and "S"
            ' for design.
            Select Case myDatabasetype
                Case 0
                    Dim mytrans As OleDbTransaction
                    myCmd = New OleDbCommand
                    mytrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, mytrans)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, mytrans)
                    End If
                    mytrans.Commit()
                Case 1
                    Dim mytrans As SqlTransaction
                    myCmd = New SqlCommand
                    mytrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, mytrans)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, mytrans)
                    End If
                    mytrans.Commit()
                Case 2
                    Dim mytrans As MySqlTransaction
                    myCmd = New MySqlCommand
                    mytrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, mytrans)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, mytrans)
                    End If
                    mytrans.Commit()
            End Select
            myConn.Close()
        Catch ex As Exception
            ' Failures from the connection, query, report loading or logging all end up here, and
            ' the log transaction is then left uncommitted.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Runs on every exit path, including the early return for no rows, so the cursor and
            ' the connection are always reset.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region
#Region "Grid Section"
    Private Sub GridView_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        Dim mVehicle_machineno, mLocationcode As String
        ' mChkLoop gates every reaction, so values placed in cells while it is False start no
        ' lookup or recalculation.
        If mChkLoop = True Then
            If e.Column.Name = "Vehicle_machineno" Then
                mVehicle_machineno = e.Value
                ' A value of "-" counts as the empty placeholder and skips the lookup.
                If Trim(mVehicle_machineno) <> "-" Then
                    ShowVehiclereg(mVehicle_machineno)
                End If
            End If
            If e.Column.Name = "Locationcode" Then
                mLocationcode = e.Value
                If Trim(mLocationcode) <> "-" Then
                    ShowLocationcode(mLocationcode)
                End If
            End If
            If e.Column.Name = "Amount" Then
                CalcAmount()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Moving focus to the next row and back makes the grid post the pending check box value for
    ''' the current row before the editor is closed.
    ''' </summary>
    Private Sub RpCloseacc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RpCloseacc.CheckedChanged
        Dim n As Integer
        n = GridView.FocusedRowHandle
        GridView.MoveNext()
        GridView.FocusedRowHandle = n
        GridView.CloseEditor()
    End Sub
#End Region
#Region "Shortcut Keyboard"
    Private Sub Frm_open_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'Adding 05/02/2011 Version 2.3
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' F12 replaces the form title with whatever SwitchMode returns for the current title.
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            'Adding 11/07/2013 รับระบบภาษาอื่น
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim f As New Frm_language
                f.Location = New Point(129, 101)
                f.ShowDialog()
                f.Dispose()
            End If
        End If
    End Sub
    Private Sub Frm_open_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        'Adding 05/02/2011 Version 2.3
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Uses the same key map as the form handler and takes over while the grid has focus and form
    ''' key preview is off.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        'Adding 05/02/2011 Version 2.3
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            'Adding 11/07/2013 รับระบบภาษาอื่น
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim f As New Frm_language
                f.Location = New Point(129, 101)
                f.ShowDialog()
                f.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' KeyPreview is on only while the grid lacks focus. Otherwise one key press would run both the
    ''' form's and the grid's KeyDown, and an action such as F2 save would run twice.
    ''' </summary>
    Private Sub GridView_LostFocus(sender As Object, e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub

    Private Sub GridView_GotFocus(sender As Object, e As System.EventArgs) Handles GridView.GotFocus
        KeyPreview = False
    End Sub
#End Region

End Class
