' Prints or designs the car report for the machine number in TxtCar_machineno, and edits the car's
' accessory grid. PrintData opens the shared myConn for the backend chosen by myDatabasetype. It
' fills one DataSet with the Car, Carpicture, Caraccs and CarOwn rows for that machine number and
' hands it to a Stimulsoft report, then writes a log entry in a transaction. The grid handlers
' share the mChkLoop flag: it is False while code writes cells, so CellValueChanged ignores those
' writes, and True otherwise. With the flag True, user edits trigger an accessory lookup
' (ShowAccessorycode) or an amount recalculation (Calcmoney).
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports Stimulsoft.Report

Partial Public Class Frm_car
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mChkprintdata "P" previews the report and any other value opens the designer. A permission
    ''' flag of "N" for the chosen mode returns before any connection is made.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        ' Values 0, 1 and 2 select OleDb, SQL Server and MySQL. The same three-way choice is
        ' repeated for every adapter, command and transaction below, so they all match the
        ' connection type.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mReport As New Stimulsoft.Report.StiReport
        Dim mRepname As String

        mRepname = myReportPath & "\" & "Rep_car.mrt"

        Dim mstrselect = ""

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' ADO.NET does not allow ConnectionString to change while the connection is open,
                ' so a still-open shared connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
                'Car
                mstrselect = "Select * From Car " _
                         & "Where Car_machineno=@Car_machineno "
                ' Each table gets a fresh adapter on the same open connection, bound to the same
                ' machine-number parameter. Filling under a distinct table name keeps the four
                ' result sets apart inside dsPrint.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mstrselect, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mstrselect, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mstrselect, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                Dim dsPrint As New DataSet
                ' The table names given to Fill ("Car", "Carpicture", "Caraccs", "CarOwn") are the
                ' names RegData publishes to the report template.
                myAdapter.Fill(dsPrint, "Car")
                'Carpicture
                mstrselect = "Select * From Carpicture " _
                         & "Where Car_machineno=@Car_machineno "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mstrselect, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mstrselect, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mstrselect, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                myAdapter.Fill(dsPrint, "Carpicture")

                'Caraccs
                mstrselect = "Select * From Caraccs " _
                         & "Where Car_machineno=@Car_machineno "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mstrselect, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mstrselect, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mstrselect, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                myAdapter.Fill(dsPrint, "Caraccs")
                'CarOwn
                mstrselect = "Select * From CarOwn " _
                         & "Where Car_machineno=@Car_machineno "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mstrselect, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mstrselect, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mstrselect, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Car_machineno", TxtCar_machineno.Text)
                myAdapter.Fill(dsPrint, "CarOwn")
                'chk
                If mChkprintdata = "P" Then
                    If dsPrint.Tables("Car").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' The report variables are set through the indexer after Load and Compile, so the
                ' values go into the compiled report that Show or Design will use.
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(mRepname)
                mReport.Compile()
                '//Assign value to the dictionary variables
                mReport("Companyname") = myCompanyName
                ' The two address lines are joined with one space. For example, "12 Main Rd" and
                ' "Town" give "12 Main Rd Town".
                mReport("Companyaddr") = myCompanyAddr1 & " " & myCompanyAddr2
                mReport("Companytel") = myCompanyTel
                mReport("Printname") = myUserName

                ' RegData must come before Show or Design so the template's data sources resolve
                ' against dsPrint.
                mReport.RegData(dsPrint)
                If mChkprintdata = "P" Then
                    mReport.Show()
                Else
                    mReport.Design()
                End If

                'Save Log
                Select Case myDatabasetype
                    Case 0
                        myCmd = New OleDb.OleDbCommand
                        Dim mTrans As OleDbTransaction
                        mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                        If mChkprintdata = "P" Then
                            SaveLogAccess(Me.Text, Me.Name, TxtCar_machineno.Text, "P", "", myConn, myCmd, mTrans)
                        Else
                            SaveLogAccess(Me.Text, Me.Name, TxtCar_machineno.Text, "S", "", myConn, myCmd, mTrans)
                        End If
                        mTrans.Commit()
                    Case 1
                        myCmd = New SqlClient.SqlCommand
                        Dim mTrans As SqlClient.SqlTransaction
                        mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                        If mChkprintdata = "P" Then
                            SaveLogSQLServer(Me.Text, Me.Name, TxtCar_machineno.Text, "P", "", myConn, myCmd, mTrans)
                        Else
                            SaveLogSQLServer(Me.Text, Me.Name, TxtCar_machineno.Text, "S", "", myConn, myCmd, mTrans)
                        End If
                        mTrans.Commit()
                    Case 2
                        myCmd = New MySql.Data.MySqlClient.MySqlCommand
                        Dim mTrans As MySql.Data.MySqlClient.MySqlTransaction
                        mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                        If mChkprintdata = "P" Then
                            SaveLogMySQL(Me.Text, Me.Name, TxtCar_machineno.Text, "P", "", myConn, myCmd, mTrans)
                        Else
                            SaveLogMySQL(Me.Text, Me.Name, TxtCar_machineno.Text, "S", "", myConn, myCmd, mTrans)
                        End If
                        mTrans.Commit()
                End Select
                ' The Finally block closes the connection again, so an exception at any step still
                ' releases it. Calling Close on an already closed ADO.NET connection does nothing.
                myConn.Close()
            End With
        Catch ex As Exception
            ' Any failure, from the queries through report loading to logging, ends here. No log
            ' entry is committed if the error comes before Commit.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Default values are written while mChkLoop is False, so CellValueChanged does not start a
    ''' lookup for the blank Accscode. The second AddNewRow and the DeleteRow then remove the blank
    ''' row that was just started, leaving the defaulted row in the grid.
    ''' </summary>
    Private Sub BtnAdditemCaraccs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemCaraccs.Click
        mChkLoop = False
        GridViewCaraccs.AddNewRow()
        ' The text columns start as empty strings and the numeric columns start at 0.0, so a new
        ' row's amount is 0.
        GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accscode"), "")
        GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accsdes"), "")
        GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("AccsSN"), "")
        GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accscount"), "")
        GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accsquan"), 0.0)
        GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accsprice"), 0.0)
        GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accsamount"), 0.0)
        GridViewCaraccs.AddNewRow()
        GridViewCaraccs.DeleteRow(GridViewCaraccs.FocusedRowHandle)

        mChkLoop = True
    End Sub

    Private Sub BtnDeleteitemCaraccs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteitemCaraccs.Click
        GridViewCaraccs.DeleteRow(GridViewCaraccs.FocusedRowHandle)
    End Sub
    ''' <summary>
    ''' Only changes to Accscode, Accsquan and Accsprice react, and only while mChkLoop is True.
    ''' Changes to Accsamount written by Calcmoney fall through with no action.
    ''' </summary>
    Private Sub GridViewCaraccs_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewCaraccs.CellValueChanged
        Dim mSeekCode As String
        If mChkLoop = False Then Exit Sub

        If e.Column.Name = "Accscode" Then
            ' The new cell value is turned into a string before the lookup, so an empty code
            ' searches for an empty Accscode.
            mSeekCode = e.Value
            ShowAccessorycode(mSeekCode)
        End If
        If e.Column.Name = "Accsquan" Then
            Calcmoney("Q", e.Value)
        End If
        If e.Column.Name = "Accsprice" Then
            Calcmoney("P", e.Value)
        End If
    End Sub
    ''' <summary>
    ''' mChk tells which factor changed: "Q" multiplies the new quantity by the row's price, "P"
    ''' multiplies the new price by the row's quantity. For example, quantity 3 with price 25.5
    ''' gives 76.5. Any other mChk changes nothing.
    ''' </summary>
    Sub Calcmoney(ByVal mChk As String, ByVal mDec As Decimal)
        If mChk = "Q" Then
            GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accsamount"), mDec * GridViewCaraccs.GetFocusedRowCellValue("Accsprice"))
        ElseIf mChk = "P" Then
            GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accsamount"), mDec * GridViewCaraccs.GetFocusedRowCellValue("Accsquan"))
        End If
    End Sub
    ''' <summary>
    ''' The lookup dialog hands back its choice through the shared myFormParameterStrA. An empty
    ''' string means nothing to look up and the row stays as it is.
    ''' </summary>
    Private Sub RepositoryItemAccscode_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemAccscode.ButtonClick
        Dim frm As New Frm_seekaccessorycode
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        If myFormParameterStrA.Length > 0 Then
            ShowAccessorycode(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' mChkLoop is False for the whole lookup, so the cell writes below do not re-enter
    ''' CellValueChanged or start another lookup. It is set back to True on both the success and the
    ''' error path.
    ''' </summary>
    Private Sub ShowAccessorycode(ByVal SeekCode As String)
        mChkLoop = False
        Select Case myDatabasetype
            Case 0
                ' The shared connection and command are replaced with new objects, so the
                ' command's parameter collection starts empty for this lookup.
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mstrselect = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
                mstrselect = "Select * From Accessorycode " _
                        & "Where Accscode=@Accscode "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mstrselect
                    .Connection = myConn
                    .Parameters.AddWithValue("@Accscode", SeekCode)
                    mySqldr = .ExecuteReader
                End With

                ' Only the first matching Accessorycode row is read; HasRows tells whether the
                ' code exists.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' The code is written back from the database row, so the grid cell shows the
                    ' stored form of the code.
                    GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accscode"), mySqldr.Item("Accscode"))
                    GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accsdes"), mySqldr.Item("Accsdes"))
                    GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accscount"), mySqldr.Item("Accscount"))
                    ' A found code sets quantity to 1 while the guard is off, so the amount is
                    ' recalculated here directly.
                    GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accsquan"), 1.0)
                    ' With quantity set to 1, the amount becomes the row's current price. For
                    ' example, a price of 40 gives an amount of 40.
                    Calcmoney("Q", 1D)
                Else
                    ' An unknown code clears the code, description and count. Quantity, price and
                    ' amount keep their earlier values.
                    GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accscode"), "")
                    GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accsdes"), "")
                    GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accscount"), "")
                End If

                myConn.Close()
                mChkLoop = True
            End With
        Catch ex As Exception
            ' After an error mChkLoop is restored, so later edits in the grid are handled again.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            mChkLoop = True
            Exit Sub
        End Try
    End Sub
    Private Sub GridViewCaraccs_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCaraccs.GotFocus
        ' KeyPreview is off while the grid has focus, so the form's own key handling does not see
        ' keys typed into grid cells. It is switched back on when the grid loses focus.
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewCaraccs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCaraccs.LostFocus
        Me.KeyPreview = True
    End Sub
End Class
