' Handles the toolbar, button and grid events of Frm_arcard: it edits two grids (GridViewSecure
' and GridViewCard) and fills code and description fields by looking codes up in the database.
' Each code field can be filled in two ways: by a modal lookup dialog, whose result is read from
' myFormParameterStrA after the dialog closes, or by typing a code and leaving the text box. Both
' paths call a Show* method, which opens myConn, runs a one-parameter SELECT through myCmd and
' copies the first matching row into the form. The shared mChkLoop flag is cleared while code
' writes grid cells, so GridViewSecure_CellValueChanged does not start another lookup.
Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds a blank row to GridViewSecure. mChkLoop stays False throughout, so writing empty
    ''' strings into SecuID does not trigger a lookup through GridViewSecure_CellValueChanged.
    ''' </summary>
    Private Sub BtnAdditemlike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemlike.Click
        mChkLoop = False
        GridViewSecure.AddNewRow()
        GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("SecuID"), "")
        GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secutitle"), "")
        GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secuname"), "")
        GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Relations"), "")
        ' Starting a second new row takes focus off the row just filled with blanks; DeleteRow
        ' then removes whichever row is focused after that call.
        GridViewSecure.AddNewRow()
        GridViewSecure.DeleteRow(GridViewSecure.FocusedRowHandle)
        mChkLoop = True
    End Sub

    Private Sub BtnDeleteitemlike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteitemlike.Click
        GridViewSecure.DeleteRow(GridViewSecure.FocusedRowHandle)
    End Sub

    Private Sub BtnDeleteitemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteCard.Click
        GridViewCard.DeleteRow(GridViewCard.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' Renumbers the Item column of GridViewCard in display order, starting at 1: with three rows
    ''' the values become 1, 2 and 3. With no rows the loop does not run.
    ''' </summary>
    Private Sub BtnAdjitemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjitemCard.Click
        Dim mXrow, mCf, mCt As Integer
        GridViewCard.MoveFirst()
        mCf = 1
        mCt = GridViewCard.RowCount
        For mXrow = mCf To mCt
            ' The value goes into the focused row, so the MoveFirst before the loop and the
            ' MoveNext after each write are what tie mXrow to row position.
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), mXrow)
            GridViewCard.MoveNext()
        Next mXrow
        ' Puts focus back on the first row once renumbering is done.
        GridViewCard.MoveFirst()
    End Sub

    ''' <summary>
    ''' While either grid has focus, the form's KeyPreview is off, so keys reach the grid without
    ''' the form handling them first; LostFocus turns it back on.
    ''' </summary>
    Private Sub GridViewCard_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCard.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewCard_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCard.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub GridViewSecure_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSecure.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewSecure_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSecure.LostFocus
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' Opens the Frm_seekarhistory picker modally from the SecuID cell button. After it closes, a
    ''' non-blank myFormParameterStrA is looked up and copied into the focused GridViewSecure row.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpSecuID.ButtonClick
        Dim mForm As New Frm_seekarhistory
        mForm.Location = New Point(129, 101)
        mForm.ShowDialog(Me)
        mForm.Dispose()
        'Check Null Character
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowArhistory(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Runs a lookup whenever SecuID changes. When mChkLoop is False, the change came from code (a
    ''' blank new row or a lookup result). Returning early then stops ShowArhistory from writing
    ''' SecuID and being called again by that same write.
    ''' </summary>
    Private Sub GridViewSecure_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewSecure.CellValueChanged
        Dim mSeekCode As String
        If mChkLoop = False Then
            Exit Sub
        End If
        If e.Column.Name = "SecuID" Then
            mSeekCode = e.Value
            ShowArhistory(mSeekCode)
        End If
    End Sub

    ''' <summary>
    ''' Looks up SeekCode in Arhistory by IDCard and copies IDCard, Artitle and Arname into the
    ''' SecuID, Secutitle and Secuname cells of the focused GridViewSecure row. With no match the
    ''' row is left as it was.
    ''' </summary>
    Private Sub ShowArhistory(ByVal SeekCode As String)
        ' Chooses the provider from myDatabasetype: 0 is OleDb, 1 is the SQL Server client and 2
        ' is MySQL. Any other value keeps whatever myConn and myCmd already held.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mStrData As String = ""
        Dim myDataSet As DataSet
        Dim myDr As OleDb.OleDbDataReader
        Dim mySqlDataReader As SqlClient.SqlDataReader
        Dim myMySqlDr As MySql.Data.MySqlClient.MySqlDataReader
        Dim mParamName As String = "@SeekCode"
        ' OleDb binds parameters by position with ? placeholders, while the other two providers
        ' bind by the @SeekCode name. The same string is used both in the SQL text and as the
        ' parameter name.
        If myDatabasetype = 0 Then mParamName = "?"
        Try
            '*Open connect
            With myConn
                ' A connection string cannot be changed while the connection is open, so an open
                ' connection is closed first.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            '*Create Sql Command
            mStrData = "Select * From Arhistory Where IDCard=" & mParamName
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStrData
                .Parameters.Clear()
                .Parameters.AddWithValue(mParamName, SeekCode)
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first row is read, and any further matches are ignored. HasRows reports
            ' whether the query returned any row at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' mChkLoop is cleared while the cells are written, so the SecuID write does not
                ' re-enter ShowArhistory through CellValueChanged.
                mChkLoop = False
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("SecuID"), mySqldr.Item("IDCard"))
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secutitle"), mySqldr.Item("Artitle"))
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secuname"), mySqldr.Item("Arname"))
                mChkLoop = True
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' Any failure, from opening the connection to reading the row, is shown with the
            ' mErrorMsg prefix and the connection is closed; nothing is rethrown to the caller.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a person code from Frm_seekpersoncode, fills the person fields from it
    ''' and returns focus to TxtPersoncode.
    ''' </summary>
    Private Sub BtnPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPerson.Click
        Dim mForm As New Frm_seekpersoncode
        mForm.Location = New Point(129, 101)
        mForm.ShowDialog(Me)
        mForm.Dispose()
        'Check Null Character
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPersoncode(myFormParameterStrA)
        End If
        TxtPersoncode.Focus()
    End Sub

    ''' <summary>
    ''' Typing a code and leaving the box looks it up. Blank or whitespace-only text is not looked
    ''' up, and the name box keeps its content.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        If Trim(TxtPersoncode.Text).Length > 0 Then
            ShowPersoncode(TxtPersoncode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Finds SeekCode in the Personcode table. On a match, it writes the stored Personcode and
    ''' Personname into TxtPersoncode and TxtPersonname; with no match both boxes stay as they are.
    ''' Provider choice, connection setup and error handling follow ShowArhistory.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mStrData As String = ""
        Dim myDataSet As DataSet
        Dim myDr As OleDb.OleDbDataReader
        Dim mySqlDataReader As SqlClient.SqlDataReader
        Dim myMySqlDr As MySql.Data.MySqlClient.MySqlDataReader
        Dim mParamName As String = "@SeekCode"
        If myDatabasetype = 0 Then mParamName = "?"
        Try
            '*Open connect
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            '*Create Sql Command
            mStrData = "Select * From Personcode Where Personcode=" & mParamName & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStrData
                .Parameters.Clear()
                .Parameters.AddWithValue(mParamName, SeekCode)
                .Connection = myConn
                mySqldr = .ExecuteReader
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
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same person-code picker for the sale code, then fills the sale fields through
    ''' ShowSale and focuses TxtSalecode.
    ''' </summary>
    Private Sub BtnArsector_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSale.Click
        Dim mForm As New Frm_seekpersoncode
        mForm.Location = New Point(129, 101)
        mForm.ShowDialog(Me)
        mForm.Dispose()
        'Check Null Character
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowSale(myFormParameterStrA)
        End If
        TxtSalecode.Focus()
    End Sub

    ''' <summary>
    ''' Leaving the sale code box with non-blank text runs the lookup.
    ''' </summary>
    Private Sub TxtSalecode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSalecode.Leave
        If Trim(TxtSalecode.Text).Length > 0 Then
            ShowSale(TxtSalecode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Reads the Personcode table the same way ShowPersoncode does, but writes the match into
    ''' TxtSalecode and TxtSaledes instead.
    ''' </summary>
    Private Sub ShowSale(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mStrData As String = ""
        Dim myDataSet As DataSet
        Dim myDr As OleDb.OleDbDataReader
        Dim mySqlDataReader As SqlClient.SqlDataReader
        Dim myMySqlDr As MySql.Data.MySqlClient.MySqlDataReader
        Dim mParamName As String = "@SeekCode"
        If myDatabasetype = 0 Then mParamName = "?"
        Try
            '*Open connect
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            '*Create Sql Command
            mStrData = "Select * From Personcode Where Personcode=" & mParamName & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStrData
                .Parameters.Clear()
                .Parameters.AddWithValue(mParamName, SeekCode)
                .Connection = myConn
                mySqldr = .ExecuteReader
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
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Picks a zone code from Frm_seekzonecode and fills the zone fields. Unlike the person and
    ''' sale buttons, it does not move focus afterwards.
    ''' </summary>
    Private Sub BtnArbusiness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZone.Click
        Dim mForm As New Frm_seekzonecode
        mForm.Location = New Point(129, 101)
        mForm.ShowDialog(Me)
        mForm.Dispose()
        'Check Null Character
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowZonecode(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Leaving the zone code box with non-blank text runs the zone lookup.
    ''' </summary>
    Private Sub TxtZonecode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtZonecode.Leave
        If Trim(TxtZonecode.Text).Length > 0 Then
            ShowZonecode(TxtZonecode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Looks up SeekCode in Zonecode and, when a row exists, writes Zonecode and Zonedes into
    ''' TxtZonecode and TxtZonedes. mChkLoop is not touched here because no grid cell is written.
    ''' </summary>
    Private Sub ShowZonecode(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mStrData As String = ""
        Dim myDataSet As DataSet
        Dim myDr As OleDb.OleDbDataReader
        Dim mySqlDataReader As SqlClient.SqlDataReader
        Dim myMySqlDr As MySql.Data.MySqlClient.MySqlDataReader
        Dim mParamName As String = "@SeekCode"
        If myDatabasetype = 0 Then mParamName = "?"
        Try
            '*Open connect
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            '*Create Sql Command
            mStrData = "Select * From Zonecode Where Zonecode=" & mParamName
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStrData
                .Parameters.Clear()
                .Parameters.AddWithValue(mParamName, SeekCode)
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtZonecode.Text = mySqldr.Item("Zonecode")
                TxtZonedes.Text = mySqldr.Item("Zonedes")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Picks a card from Frm_seekarhistory and passes a non-blank choice to ShowIDCard, then
    ''' focuses TxtIDCard.
    ''' </summary>
    Private Sub BtnIDCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIDCard.Click
        Dim mForm As New Frm_seekarhistory
        mForm.Location = New Point(129, 101)
        mForm.ShowDialog(Me)
        mForm.Dispose()
        'Check Null Character
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowIDCard(myFormParameterStrA)
        End If
        TxtIDCard.Focus()
    End Sub
End Class
