' Keyboard handling and database lookups for the receipt form, filling its header boxes and line
' grid. Each lookup first creates a new connection and command for the provider chosen by
' myDatabasetype: 0 is OleDb, 1 is SQL Server and 2 is MySQL. It then opens with myStrConn, reads
' through the shared mySqldr and closes the connection before it returns. ShowOpen loads an
' opening document's lines unless another receipt already references that document.
' ShowLocationcode writes a location into the focused grid row after the search dialog returns its
' pick in myFormParameterStrA.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns

Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

#Region "General procedures"
    ''' <summary>
    ''' Looks up an opening document. If another receipt already refers to it, the user is warned and
    ''' the lines are not loaded. An empty code returns before any database work.
    ''' </summary>
    Private Sub ShowOpen(ByVal SeekDoc As String)
        If SeekDoc.Length = 0 Then Exit Sub
        Dim MyDrow1 As DataSet
        Dim sql As String

        ' Cleared here and set to True only on the two successful paths, so a warning or an error
        ' leaves it False.
        mChkLoop = False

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

        ' OleDb binds by position with ?, so the name given to AddWithValue matters only for SQL
        ' Server and MySQL, where it must match @SeekDoc in the text.
        Dim prm As String = If(myDatabasetype = 0, "?", "@SeekDoc")

        sql = ""
        Try
            With myConn
                ' The connection string may only be changed while the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            sql = "Select * From Recvhead Where Refdoc=" & prm & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekDoc", SeekDoc)
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first row; HasRows then tells whether any Recvhead row references
            ' SeekDoc, and Item reads that first row.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The receipt on screen is the one that holds it: nothing to warn of or load.
                If mySqldr.Item("Docno") = TxtDocno.Text Then
                    mySqldr.Close()
                    myConn.Close()
                    mChkLoop = True
                    Exit Sub
                End If
                ' Another receipt owns the document, so the reference box is cleared and the
                ' warning names both codes, e.g. " OP001 " & mWarningMsg4 & " RC005 ".
                TxtRefdoc.Text = ""
                Dim msg As String = " " & SeekDoc & " " & mWarningMsg4 & " "
                MessageBox.Show(msg & mySqldr.item("Docno") & " ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If

            mySqldr.Close()

            ' The same open connection and command are reused; only the SQL text and the parameter
            ' are replaced.
            sql = "Select * From Openhead Where Docno=" & prm & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekDoc", SeekDoc)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' TxtRefdoc is filled only when the header exists, but the detail query still
                ' runs, so an unknown code binds an empty grid.
                TxtRefdoc.Text = mySqldr.Item("Docno")
            End If
            mySqldr.Close()

            ' Ordering by Item keeps the lines in their item sequence in the grid.
            sql = "Select * From Opendetail Where Docno=" & prm & " Order By Item"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(sql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(sql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(sql, myConn)
            End Select
            ' The adapter owns a separate command, so the parameter has to be added to it as well.
            myAdapter.SelectCommand.Parameters.AddWithValue("@SeekDoc", SeekDoc)

            MyDrow1 = New DataSet
            myAdapter.Fill(MyDrow1, "Opendetail")
            ' Binding to this new table replaces whatever lines the grid showed before.
            GridControl.DataSource = MyDrow1.Tables("Opendetail")

            ' Called only after the grid has been rebound, so it runs against the newly loaded
            ' lines.
            CalcAmount()

            myConn.Close()
            mChkLoop = True
        Catch Myex As Exception
            MessageBox.Show(mErrorMsg & Myex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Enter and Down send Tab and Up sends Shift+Tab, so the arrow and Enter keys move between
    ''' fields. Function keys trigger save, delete, clear, print, design print, exit and mode
    ''' switching.
    ''' </summary>
    Private Sub Frm_recv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then 'enter
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then 'down
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then 'up
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then 'F2 = Save Option
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then 'F3 = Delete Option
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then 'F4 = "Clear"
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then 'F5 = Print
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then 'F6 = Design Print 
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then 'F9 = Exit
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then 'F12 = Switch Mode
            Me.Text = SwitchMode(Me.Text)
        ElseIf (e.Control And e.KeyCode = Keys.L) Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myfrmlang As New Frm_language
                myfrmlang.Location = New Point(129, 101)
                myfrmlang.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_recv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character after KeyDown has already turned it into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    ''' <summary>
    ''' A blank box skips the lookup, so leaving an empty field does no database work.
    ''' </summary>
    Private Sub TxtReasoncode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtReasoncode.Leave
        If TxtReasoncode.Text.Length > 0 Then
            ShowReason(TxtReasoncode.Text)
        End If
    End Sub
    Private Sub TxtRecvcode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtRecvcode.Leave
        If TxtRecvcode.Text.Length > 0 Then
            ShowPersoncode(TxtRecvcode.Text)
        End If
    End Sub
#End Region

#Region "Report Location"
    Private Sub RpLocation_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpLocation.ButtonClick
        Dim myF As Frm_seeklocationcode
        myF = New Frm_seeklocationcode
        myF.Location = New Point(129, 101)
        myF.ShowDialog(Me)

        ' The shared value is read after the dialog closes; an empty or all-space value leaves the
        ' row untouched.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowLocationcode(myFormParameterStrA)
        End If
    End Sub
    Private Sub ShowLocationcode(ByVal SeekCode As String)
        mChkLoop = False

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

        Dim sql As String

        sql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Uses the same placeholder choice as ShowOpen: ? for OleDb, a named parameter
            ' otherwise.
            sql = "Select * From Locationcode Where Locationcode=" & If(myDatabasetype = 0, "?", "@SeekCode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' A found code fills both columns of the focused row, and an unknown code blanks them
            ' both, so a description never stays beside the wrong code.
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationcode"), mySqldr.Item("Locationcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationdes"), mySqldr.Item("Locationdes"))
            Else
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationdes"), "")
            End If
            myConn.Close()
            mChkLoop = True
        Catch Myex As Exception
            MessageBox.Show(mErrorMsg & Myex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' Runs on success and on error, so unlike ShowOpen this method always ends with
            ' mChkLoop True.
            mChkLoop = True
        End Try
    End Sub
#End Region

End Class
