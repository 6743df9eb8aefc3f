' Handles part of a credit contract form: handing the current contract to a payment calculation,
' looking up an asset code, editing an interest tier grid, and keyboard shortcuts. Each lookup
' picks OleDb, SqlClient or MySql objects from myDatabasetype and stores them in the shared fields
' myConn, myCmd and mySqldr, then runs a one-parameter select. Values pass between forms through
' the shared strings myFormParameterStrA, B and C. The asset dialog's choice is read back from
' StrA once the dialog closes. OpenPaymoney fills all three strings before it enables
' Frm_main.TimerShow.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Data.OleDb


Partial Public Class Frm_arcredit
    Inherits System.Windows.Forms.Form

    Private Sub OpenPaymoney()
        ' Only the first character of the status is checked. A status beginning with 2, 3, 5 or 7
        ' shows a warning and returns before any connection is opened.
        If Mid(ComboCardstatus.Text, 1, 1) = "2" Or Mid(ComboCardstatus.Text, 1, 1) = "3" Or Mid(ComboCardstatus.Text, 1, 1) = "5" Or Mid(ComboCardstatus.Text, 1, 1) = "7" Then
            MessageBox.Show(mWarningMsg8, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        Select Case myDatabasetype
            Case DatabaseType.MsSqlAccess
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim myContract As String = ""
        ' OleDb binds placeholders by position, so it gets "?". The name given to AddWithValue
        ' below only has to match for SqlClient and MySql, and this works because there is a
        ' single parameter.
        Dim myParam As String = If(TypeOf myCmd Is OleDbCommand, "?", "@Contractno")

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myContract = "Select * From Arcredithead Where Contractno=" & myParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myContract
                .Connection = myConn
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                mySqldr = .ExecuteReader()
            End With

            ' HasRows reports whether the query returned any row at all, whatever Read returned.
            ' When no contract matches, the user is warned and nothing is handed on.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mWarningMsg9, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Return
            End If

            ' StrA names the form to open, StrB carries the contract number from the first
            ' matching row, and StrC names this form as the caller.
            myFormParameterStrA = "Frm_arcardcalulate"
            myFormParameterStrB = mySqldr.Item("Contractno")
            myFormParameterStrC = "Frm_arcredit"
            mySqldr.Close()
            myConn.Close()

            ' The interval is in milliseconds, so the main form's timer fires about 100 ms after
            ' this handler returns.
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ComboCardstatus_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboCardstatus.Leave
        ' Leaving the combo with a status beginning with 7 clears the reference product.
        If Mid(ComboCardstatus.Text, 1, 1) = "7" Then
            TxtRefproduct.Text = ""
        End If
    End Sub

    Private Sub TxtMonthpayment_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMonthpayment.Leave
        ' The monthly payment may not fall below the lowest payment. For example, with a lowest
        ' payment of 500, an entry of 400 shows a warning and is reset to 500.
        If TxtMonthpayment.Value < TxtLowpayment.Value Then
            MessageBox.Show(mWarningMsg10, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TxtMonthpayment.Value = TxtLowpayment.Value
            Return
        End If
    End Sub
    Private Sub BtnSeekAsset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekAsset.Click

        Dim myFrm As New Frm_seekassetcode
        myFrm.Location = New System.Drawing.Point(129, 101)
        ' ShowDialog blocks until the dialog closes. Only then is StrA read, and a nonblank value
        ' there is loaded as the asset code.
        myFrm.ShowDialog(Me)
        myFrm.Dispose()

        If Trim(myFormParameterStrA).Length > 0 Then
            ShowAssetcode(myFormParameterStrA)
        End If
        TxtAssetcode.Focus()

    End Sub

    Private Sub ShowAssetcode(ByVal SeekCode As String)
        ' An empty code skips the database query entirely.
        If SeekCode.Length = 0 Then Return

        Select Case myDatabasetype
            Case DatabaseType.MsSqlAccess
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mySqlstr As String = ""
        Dim myParam As String = If(TypeOf myCmd Is OleDbCommand, "?", "@Assetcode")

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySqlstr = "Select * From Assetcode Where Assetcode=" & myParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                .Parameters.AddWithValue("@Assetcode", SeekCode)
                mySqldr = .ExecuteReader()
            End With


            mySqldr.Read()

            ' With no matching row, both text boxes keep whatever they held before.
            If mySqldr.HasRows = True Then
                TxtAssetcode.Text = mySqldr.Item("Assetcode")
                TxtAssetdes.Text = mySqldr.Item("Assetdes")
            End If

            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub Btnaddinterest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnaddinterest.Click
        ' The new row gets Items set to the grid's row count at that moment, a rate of 0.0 and a
        ' start of 0.
        GridViewInterest.AddNewRow()
        GridViewInterest.SetFocusedRowCellValue(GridViewInterest.Columns("Items"), GridViewInterest.RowCount)
        GridViewInterest.SetFocusedRowCellValue(GridViewInterest.Columns("Interest"), 0.0)
        GridViewInterest.SetFocusedRowCellValue(GridViewInterest.Columns("Itemstart"), 0)
        ' A second new row is opened and at once deleted through the focused handle, so the row
        ' filled in above is the one kept.
        GridViewInterest.AddNewRow()
        GridViewInterest.DeleteRow(GridViewInterest.FocusedRowHandle)
    End Sub
    ''' <summary>
    ''' Items numbers on the remaining rows are not renumbered after a delete.
    ''' </summary>
    Private Sub BtnDeleteinterest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDeleteinterest.Click
        GridViewInterest.DeleteRow(GridViewInterest.FocusedRowHandle)
    End Sub
    Private Sub GridViewInterest_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewInterest.CellValueChanged
        ' Interestmax holds the highest rate so far, so the rate box takes the highest rate of all
        ' tiers. With rates 3.0, 1.0, 2.0 it ends at 3.0. If no rate is above 0, the box is left
        ' unchanged.
        Dim Interestmax As Decimal = 0
        For i As Integer = 0 To GridViewInterest.RowCount - 1
            If Interestmax < GridViewInterest.GetRowCellValue(i, GridViewInterest.Columns("Interest")) Then
                TxtInterestrate.Value = GridViewInterest.GetRowCellValue(i, GridViewInterest.Columns("Interest"))
                Interestmax = GridViewInterest.GetRowCellValue(i, GridViewInterest.Columns("Interest"))
            End If
        Next
    End Sub
    Private Sub GridViewInterest_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewInterest.KeyDown
        ' While the grid has focus, these keys run the same actions as the form's commands. F12
        ' swaps the title through SwitchMode.
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData("P")
        If e.KeyCode = Keys.F6 Then PrintData("D")
        If e.KeyCode = Keys.F8 Then OpenPaymoney()
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        ' Ctrl+L opens the language form unless myVersion is "SS", passing this form's name
        ' through StrA.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myFrm As New Frm_language
                myFrm.Location = New System.Drawing.Point(129, 101)
                myFrm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub GridViewInterest_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewInterest.LostFocus
        ' KeyPreview goes back on when the grid loses focus, so the form sees keystrokes first
        ' again.
        Me.KeyPreview = True
    End Sub

    Private Sub GridViewInterest_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewInterest.GotFocus
        ' KeyPreview is off while the grid has focus, so keys reach the grid's KeyDown handler
        ' without the form previewing them first.
        Me.KeyPreview = False
    End Sub

End Class
