' Lookup handlers for a credit form: two DevExpress grids (GridViewSecure and GridViewCard) and
' several code text boxes are filled from database rows. A lookup dialog leaves its pick in the
' shared myFormParameterStrA, or the user types a code and leaves the box. A Show routine then
' opens a connection of the provider chosen by myDatabasetype, reads the first matching row and
' copies fields into the grid or text boxes. The shared flag mChkLoop is set False while code
' writes grid cells, so GridViewSecure_CellValueChanged ignores those writes and does not start
' another lookup.
Imports System.Data
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraEditors.Controls
Imports Stimulsoft.Base.Design
Imports Stimulsoft.Base.Localization
Imports Stimulsoft.Report
Imports DevExpress.XtraGrid.Columns
Partial Public Class Frm_arcredit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mChkLoop is False here so that writing an empty SecuID does not reach ShowArhistory through
    ''' CellValueChanged. The first new row gets empty strings in four columns. The second AddNewRow
    ''' and the DeleteRow on the focused handle act on a further new row, not the one just filled.
    ''' </summary>
    Private Sub BtnAdditemlike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemlike.Click
        mChkLoop = False
        GridViewSecure.AddNewRow()
        GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("SecuID"), "")
        GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secutitle"), "")
        GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secuname"), "")
        GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Relations"), "")
        GridViewSecure.AddNewRow()
        GridViewSecure.DeleteRow(GridViewSecure.FocusedRowHandle)
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Removes the focused security row.
    ''' </summary>
    Private Sub BtnDeleteitemlike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteitemlike.Click
        GridViewSecure.DeleteRow(GridViewSecure.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' Removes the focused card row.
    ''' </summary>
    Private Sub BtnDeleteitemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteCard.Click
        GridViewCard.DeleteRow(GridViewCard.FocusedRowHandle)

    End Sub

    ''' <summary>
    ''' Renumbers the Item column in display order by walking focus down the grid, because
    ''' SetFocusedRowCellValue only writes the focused row. With three rows the Item values become
    ''' 1, 2 and 3. With zero rows the loop body never runs. Focus ends on the first row.
    ''' </summary>
    Private Sub BtnAdjitemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjitemCard.Click
        Dim I As Integer

        GridViewCard.MoveFirst()
        For I = 1 To GridViewCard.RowCount
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), I)
            GridViewCard.MoveNext()
        Next
        GridViewCard.MoveFirst()

    End Sub

    ''' <summary>
    ''' KeyPreview is False while a grid has focus, so keys reach the grid editor before the form's
    ''' own key events. The LostFocus handlers set it back to True.
    ''' </summary>
    Private Sub GridViewCard_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCard.GotFocus
        KeyPreview = False
    End Sub
    Private Sub GridViewCard_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCard.LostFocus
        KeyPreview = True
    End Sub

    Private Sub GridViewSecure_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSecure.GotFocus
        KeyPreview = False
    End Sub
    Private Sub GridViewSecure_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSecure.LostFocus
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Opens the history lookup dialog modally at a fixed screen position. Its result is read from
    ''' myFormParameterStrA after it closes. An empty or all-space value counts as no selection, and
    ''' the focused row is left as it is.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit2_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpSecuID.ButtonClick
        Dim myFrm As New Frm_seekarhistory
        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog(Me)
        myFrm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowArhistory(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Only runs a lookup when the user edits the SecuID column. Writes made by code while mChkLoop
    ''' is False return at once.
    ''' </summary>
    Private Sub GridViewSecure_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewSecure.CellValueChanged
        Dim SeekCode As String

        If mChkLoop = False Then Exit Sub
        If e.Column.Name = "SecuID" Then
            SeekCode = e.Value
            Call ShowArhistory(SeekCode)
        End If
    End Sub

    ''' <summary>
    ''' Looks up one Arhistory row by IDCard and copies IDCard, Artitle and Arname into the focused
    ''' GridViewSecure row. The Relations cell is not touched. myConn and myCmd are rebuilt for the
    ''' provider: 0 for OleDb, 1 for SqlClient, 2 for MySql. Any other value keeps the objects from
    ''' the previous call.
    ''' </summary>
    Private Sub ShowArhistory(ByVal SeekCode As String)
        Dim StrCommand As String = ""
        Dim mydataset As DataSet
        Dim myoleDr As OleDb.OleDbDataReader

        Dim mySqlClientDr As SqlClient.SqlDataReader
        Dim myMysqlDr As MySql.Data.MySqlClient.MySqlDataReader
        Dim ex As Exception
        Dim myloop As Integer

        Select Case myDatabasetype
            Case 0
                'OleDb (Jet MsAccess Connection)
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                'Sql Connect
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                'MySql Connect
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Try
            With myConn
                ' A new connection starts closed. This close only matters when no Select branch
                ' ran and the earlier myConn is reused.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '------------------------------------------------
            With myCmd
                StrCommand = "Select * From Arhistory Where IDCard=@SeekCode "
                .CommandType = CommandType.Text
                .CommandText = StrCommand
                .Connection = myConn
                .Parameters.Clear()
                ' The code is passed as a parameter rather than joined into the SQL text. OleDb
                ' binds parameters by position, not by name; with a single parameter that makes no
                ' difference.
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader()
            End With
            '----------------------------------------
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' mChkLoop stays False while SecuID is rewritten. Otherwise this write would fire
                ' CellValueChanged and run the same lookup again.
                mChkLoop = False
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("SecuID"), mySqldr.Item("IDCard"))
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secutitle"), mySqldr.Item("Artitle"))
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secuname"), mySqldr.Item("Arname"))
                mChkLoop = True
            End If
            '----------------------------------------
            mySqldr.Close()
            myConn.Close()

        Catch ex
            ' Database errors do not propagate. They are shown with the mErrorMsg prefix, and the
            ' connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same dialog pattern as the SecuID button, but for person codes. Focus goes back to
    ''' TxtPersoncode afterwards, so its Leave handler runs again when the user moves on.
    ''' </summary>
    Private Sub BtnPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPerson.Click
        Dim myFrm As New Frm_seekpersoncode
        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog(Me)
        myFrm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowPersoncode(myFormParameterStrA)
        TxtPersoncode.Focus()
    End Sub

    ''' <summary>
    ''' Looks up the typed code when focus leaves the box. The untrimmed text is passed on, and an
    ''' empty or all-space box is skipped.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        If Trim(TxtPersoncode.Text).Length > 0 Then Call ShowPersoncode(TxtPersoncode.Text)
    End Sub

    ''' <summary>
    ''' Same connection and reader sequence as ShowArhistory, against the Personcode table. A match
    ''' overwrites TxtPersoncode with the stored code and fills TxtPersonname. With no match both
    ''' boxes keep their current text.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Dim StrCommand As String = ""
        Dim mydataset As DataSet
        Dim myoleDr As OleDb.OleDbDataReader

        Dim mySqlClientDr As SqlClient.SqlDataReader
        Dim myMysqlDr As MySql.Data.MySqlClient.MySqlDataReader
        Dim ex As Exception
        Dim myloop As Integer

        Select Case myDatabasetype
            Case 0
                'OleDb (Jet MsAccess Connection)
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                'Sql Connect
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                'MySql Connect
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '------------------------------------------------
            With myCmd
                StrCommand = "Select * From Personcode Where Personcode=@SeekCode "
                .CommandType = CommandType.Text
                .CommandText = StrCommand
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mChkLoop = False
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersonname.Text = mySqldr.Item("Personname")
                mChkLoop = True
            End If
            mySqldr.Close()
            myConn.Close()

        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Uses the person lookup dialog for the sales code, so a sales code is chosen from the same
    ''' person list.
    ''' </summary>
    Private Sub BtnArsector_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSale.Click
        Dim myFrm As New Frm_seekpersoncode
        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog(Me)
        myFrm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowSale(myFormParameterStrA)
        TxtSalecode.Focus()
    End Sub

    ''' <summary>
    ''' Same leave-to-lookup rule as TxtPersoncode, for the sales code box.
    ''' </summary>
    Private Sub TxtSalecode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSalecode.Leave
        If Trim(TxtSalecode.Text).Length > 0 Then Call ShowSale(TxtSalecode.Text)
    End Sub

    ''' <summary>
    ''' Runs the same Personcode query as ShowPersoncode. The only difference is the target:
    ''' TxtSalecode and TxtSaledes.
    ''' </summary>
    Private Sub ShowSale(ByVal SeekCode As String)
        Dim StrCommand As String = ""
        Dim mydataset As DataSet
        Dim myoleDr As OleDb.OleDbDataReader

        Dim mySqlClientDr As SqlClient.SqlDataReader
        Dim myMysqlDr As MySql.Data.MySqlClient.MySqlDataReader
        Dim ex As Exception
        Dim myloop As Integer

        Select Case myDatabasetype
            Case 0
                'OleDb (Jet MsAccess Connection)
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                'Sql Connect
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                'MySql Connect
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '------------------------------------------------
            With myCmd
                StrCommand = "Select * From Personcode Where Personcode=@SeekCode "
                .CommandType = CommandType.Text
                .CommandText = StrCommand
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mChkLoop = False
                TxtSalecode.Text = mySqldr.Item("Personcode")
                TxtSaledes.Text = mySqldr.Item("Personname")
                mChkLoop = True
            End If
            mySqldr.Close()
            myConn.Close()

        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Zone lookup through its own dialog. Unlike the person and sales buttons, this handler does
    ''' not move focus back to the text box.
    ''' </summary>
    Private Sub BtnArbusiness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZone.Click
        Dim myFrm As New Frm_seekzonecode
        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog(Me)
        myFrm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowZonecode(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Same leave-to-lookup rule, for the zone code box.
    ''' </summary>
    Private Sub TxtZonecode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtZonecode.Leave
        If Trim(TxtZonecode.Text).Length > 0 Then Call ShowZonecode(TxtZonecode.Text)
    End Sub

    ''' <summary>
    ''' Looks up one Zonecode row and fills TxtZonecode and TxtZonedes. Unlike the other Show
    ''' routines, it does not change mChkLoop around the writes.
    ''' </summary>
    Private Sub ShowZonecode(ByVal SeekCode As String)
        Dim StrCommand As String = ""
        Dim mydataset As DataSet
        Dim myoleDr As OleDb.OleDbDataReader

        Dim mySqlClientDr As SqlClient.SqlDataReader
        Dim myMysqlDr As MySql.Data.MySqlClient.MySqlDataReader
        Dim ex As Exception
        Dim myloop As Integer

        Select Case myDatabasetype
            Case 0
                'OleDb (Jet MsAccess Connection)
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                'Sql Connect
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                'MySql Connect
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '------------------------------------------------
            With myCmd
                StrCommand = "Select * From Zonecode Where Zonecode=@SeekCode "
                .CommandType = CommandType.Text
                .CommandText = StrCommand
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtZonecode.Text = mySqldr.Item("Zonecode")
                TxtZonedes.Text = mySqldr.Item("Zonedes")
            End If
            mySqldr.Close()
            myConn.Close()

        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same history dialog as the SecuID cell button. The chosen code goes to ShowIDCard
    ''' instead of the grid, and focus returns to TxtIDCard.
    ''' </summary>
    Private Sub BtnIDCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIDCard.Click
        Dim myFrm As New Frm_seekarhistory
        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog(Me)
        myFrm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowIDCard(myFormParameterStrA)
        TxtIDCard.Focus()
    End Sub

    ''' <summary>
    ''' Looks up the typed ID card when focus leaves the box. The untrimmed text is passed on, and
    ''' an empty or all-space box is skipped.
    ''' </summary>
    Private Sub TxtIDCard_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIDCard.Leave
        If Trim(TxtIDCard.Text).Length > 0 Then Call ShowIDCard(TxtIDCard.Text)
    End Sub

End Class
