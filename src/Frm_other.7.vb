' Looks up codes and descriptions on an entry form for miscellaneous parts, and manages a list of
' pictures. Leaving a code box, or picking a code in a seek dialog, runs one of four lookup
' routines. Each routine builds a provider-specific connection and command from myDatabasetype,
' queries one table with a single parameter, and copies the matching row back into the text boxes.
' The seek buttons open a modal dialog and then read the shared myFormParameterStrA to get the
' chosen code. The picture grid stores a description and a file path per row, and clicking or
' editing a row loads that file into Pictures through ShowPicture, while the price and cost boxes
' keep TxtProfit equal to their difference.
Partial Public Class Frm_other
    Inherits System.Windows.Forms.Form

#Region "Other Code"
    ''' <summary>
    ''' Runs the lookup only when the box holds text, so tabbing out of an empty box leaves the
    ''' description untouched.
    ''' </summary>
    Private Sub TxtOther_code_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOther_code.Leave
        If TxtOther_code.Text.Length > 0 Then
            ShowOtherpart(TxtOther_code.Text)
        End If

    End Sub
    ''' <summary>
    ''' Looks up one row of Other_part by its code and writes the stored code and part text back to
    ''' the form; when no row matches, both boxes keep what they had.
    ''' </summary>
    Private Sub ShowOtherpart(ByVal SeekCode As String)
        ' Picks the ADO.NET provider: 0 is OleDb, 1 is SQL Server and 2 is MySQL. The shared
        ' myConn and myCmd fields are replaced on each call, so a value outside 0 to 2 reuses
        ' whatever objects the previous lookup left behind.
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim myStrSql As String = ""
        ' OleDb binds parameters by position through "?" and ignores their names, while the other
        ' two providers match the "@SeekCode" name given to the parameter below.
        Dim mySeekParam As String = If(myDatabasetype = 0, "?", "@SeekCode")
        Dim myParam As Object
        Dim ex As Exception
        Try
            With myConn
                ' Closing first allows the connection string to be reassigned, since it cannot be
                ' changed while the connection is open.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            myStrSql = "Select * From Other_part Where Other_code=" & mySeekParam

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Connection = myConn
                .Parameters.Clear()
                ' CreateParameter returns the provider's own parameter type, so one block serves
                ' all three databases, and the code is passed as a value instead of being joined
                ' into the SQL text.
                myParam = .CreateParameter()
                myParam.ParameterName = "@SeekCode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With

            ' Read moves to the first matching row, and HasRows then decides whether anything is
            ' copied; if the code is not unique, only the first row returned is used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtOther_code.Text = mySqldr.Item("Other_code")
                TxtOther_part.Text = mySqldr.Item("Other_part")
            End If
            mySqldr.Close()

            myConn.Close()
        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the brand seek dialog modally at a fixed position. After it closes, a nonempty
    ''' myFormParameterStrA is treated as the chosen brand code and looked up, and focus returns to
    ''' the brand box either way.
    ''' </summary>
    Private Sub BtnSeekOther_brandcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekOther_brandcode.Click

        Dim frmSeek As New Frm_seekotherbrand
        frmSeek.Location = New System.Drawing.Point(129, 101)
        frmSeek.ShowDialog(Me)
        If myFormParameterStrA.Length > 0 Then
            ShowOther_brand(myFormParameterStrA)
        End If
        TxtOther_brandcode.Focus()
    End Sub
    Private Sub TxtOther_brandcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOther_brandcode.Leave
        If TxtOther_brandcode.Text.Length > 0 Then
            ShowOther_brand(TxtOther_brandcode.Text)
        End If

    End Sub
    ''' <summary>
    ''' Follows the same lookup pattern as ShowOtherpart against Other_brand, filling the brand code
    ''' and brand name boxes from the first matching row.
    ''' </summary>
    Private Sub ShowOther_brand(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim myStrSql As String = ""
        Dim mySeekParam As String = If(myDatabasetype = 0, "?", "@SeekCode")
        Dim myParam As Object
        Dim ex As Exception
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            myStrSql = "Select * From Other_brand Where Other_brandcode=" & mySeekParam

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Connection = myConn
                .Parameters.Clear()
                myParam = .CreateParameter()
                myParam.ParameterName = "@SeekCode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtOther_brandcode.Text = mySqldr.Item("Other_brandcode")
                TxtOther_brand.Text = mySqldr.Item("Other_brand")
            End If
            mySqldr.Close()

            myConn.Close()
        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Works like the brand seek button, but uses the location seek dialog and ShowLocationcode.
    ''' </summary>
    Private Sub BtnSeekOther_locationcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekOther_locationcode.Click

        Dim frmSeek As New Frm_seeklocationcode
        frmSeek.Location = New System.Drawing.Point(129, 101)
        frmSeek.ShowDialog(Me)
        If myFormParameterStrA.Length > 0 Then
            ShowLocationcode(myFormParameterStrA)
        End If
        Me.TxtOther_locationcode.Focus()
    End Sub
    Private Sub TxtOther_locationcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOther_locationcode.Leave
        If TxtOther_locationcode.Text.Length > 0 Then
            ShowLocationcode(TxtOther_locationcode.Text)
        End If

    End Sub
    ''' <summary>
    ''' Follows the same lookup pattern against Locationcode, filling the location code box and the
    ''' Locationdes description box.
    ''' </summary>
    Private Sub ShowLocationcode(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim myStrSql As String = ""
        Dim mySeekParam As String = If(myDatabasetype = 0, "?", "@SeekCode")
        Dim myParam As Object
        Dim ex As Exception
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            myStrSql = "Select * From Locationcode Where Locationcode=" & mySeekParam

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Connection = myConn
                .Parameters.Clear()
                myParam = .CreateParameter()
                myParam.ParameterName = "@SeekCode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtOther_locationcode.Text = mySqldr.Item("Locationcode")
                TxtOther_locationdes.Text = mySqldr.Item("Locationdes")
            End If

            myConn.Close()
        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

#End Region

#Region "ARCARDHEAD"
    ''' <summary>
    ''' The first character of the type combo picks the dialog: "1" opens the receivable card seek
    ''' and "3" the loan card seek, while any other type opens nothing and only moves focus. Trim
    ''' makes a returned value of only spaces count as no choice.
    ''' </summary>
    Private Sub BtnSeekArcard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekArcard.Click
        If Mid(ComboArcardtype.Text, 1, 1) = "1" Then
            Dim frmSeek As New Frm_seekarcard
            frmSeek.Location = New System.Drawing.Point(129, 101)
            frmSeek.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                ShowArcard(myFormParameterStrA)
            End If

        End If

        If Mid(ComboArcardtype.Text, 1, 1) = "3" Then
            Dim frmSeek As New Frm_seekloancard
            frmSeek.Location = New System.Drawing.Point(129, 101)
            frmSeek.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                ShowArcard(myFormParameterStrA)
            End If

        End If

        TxtRefproduct.Focus()

    End Sub

    ''' <summary>
    ''' Checks a contract number against the head table chosen by the type combo and copies the
    ''' stored Contractno into TxtRefproduct; no other fields are filled.
    ''' </summary>
    Private Sub ShowArcard(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim myStrSql As String = ""
        Dim mySeekParam As String = If(myDatabasetype = 0, "?", "@SeekCode")
        Dim myParam As Object
        Dim ex As Exception
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The table follows the first character of the type: "3" reads loan contracts,
            ' anything else reads receivable contracts.
            If Mid(ComboArcardtype.Text, 1, 1) = "3" Then

                myStrSql = "Select * From Loancardhead Where Contractno=" & mySeekParam
            Else

                myStrSql = "Select * From Arcardhead Where Contractno=" & mySeekParam
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Connection = myConn
                .Parameters.Clear()
                myParam = .CreateParameter()
                myParam.ParameterName = "@SeekCode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtRefproduct.Text = mySqldr.Item("Contractno")

            End If
            mySqldr.Close()

            myConn.Close()
        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#End Region

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Profit is price minus cost, recomputed whenever either box loses focus. For example, a price
    ''' of 150 and a cost of 120 give 30, and a cost above the price gives a negative profit.
    ''' </summary>
    Private Sub TxtOther_cost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOther_cost.Leave
        TxtProfit.Value = TxtOther_price.Value - TxtOther_cost.Value
    End Sub

    Private Sub TxtOther_price_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOther_price.Leave
        TxtProfit.Value = TxtOther_price.Value - TxtOther_cost.Value
    End Sub

    ''' <summary>
    ''' The first AddNewRow starts a row whose picture columns are then set to empty strings. The
    ''' second AddNewRow moves focus to a further new row, which is deleted at once, leaving the
    ''' first row in place with its blank cells.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Picturedes"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Picturepath"), "")
        GridView.AddNewRow()
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub


    ''' <summary>
    ''' Removes whichever row has focus; the picture box keeps showing the last loaded image.
    ''' </summary>
    Private Sub BtnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemove.Click
        GridView.DeleteRow(GridView.FocusedRowHandle)

    End Sub

    ''' <summary>
    ''' Reloads the focused row's picture on demand. Convert.ToString turns a missing or DBNull cell
    ''' into an empty string, and Trim makes a path of only spaces count as empty.
    ''' </summary>
    Private Sub BtnRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRef.Click
        Dim mpicturepath As String = ""
        mpicturepath = Trim(Convert.ToString(GridView.GetFocusedRowCellValue(GridView.Columns("Picturepath"))))
        If mpicturepath.Length > 0 Then
            ShowPicture(mpicturepath)
        End If

    End Sub

    ''' <summary>
    ''' Fills the focused row from a chosen file. FilterIndex 1 preselects the Jpg entry, and
    ''' cancelling the dialog exits with no change. The description is set to the bare file name
    ''' only when it is empty; for example, choosing D:\img\front.jpg sets Picturedes to front.jpg
    ''' and Picturepath to the full path.
    ''' </summary>
    Private Sub RpPictureadd_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpPictureadd.ButtonClick
        OpenFileDialog.Filter = "Jpg files (*.jpg)|*.jpg|Bitmap files(*.bmp)|*.bmp|Gif files(*.gif)|*.gif|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub

        If OpenFileDialog.FileName.Length > 0 Then
            If Len(GridView.GetFocusedRowCellValue("Picturedes")) = 0 Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Picturedes"), OpenFileDialog.SafeFileName)
            End If
            GridView.SetFocusedRowCellValue(GridView.Columns("Picturepath"), OpenFileDialog.FileName)

        End If
    End Sub

    ''' <summary>
    ''' Shows the picture of the focused row when the grid is clicked; rows without a path do
    ''' nothing.
    ''' </summary>
    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.Click
        Dim mpicturepath As String
        mpicturepath = Convert.ToString(GridView.GetFocusedRowCellValue(GridView.Columns("Picturepath")))
        If Len(mpicturepath) > 0 Then
            ShowPicture(mpicturepath)
        End If

    End Sub

    ''' <summary>
    ''' Image.FromFile keeps the file open for the life of the image, so the old image is disposed
    ''' only after the new one is assigned. This frees the old file handle and never leaves the box
    ''' pointing at a disposed image. A missing or unreadable file makes this method throw.
    ''' </summary>
    Private Sub ShowPicture(ByVal path As String)
        Dim oldImage As System.Drawing.Image = Pictures.Image
        Pictures.Image = System.Drawing.Image.FromFile(path)
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' The grid raises this event while choosing editors for its cells, so the focused row's
    ''' picture is reloaded often. The DBNull check keeps DBNull from being assigned to the String
    ''' path.
    ''' </summary>
    Private Sub GridView_CustomRowCellEdit(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles GridView.CustomRowCellEdit
        Dim mpicturepath As String = ""
        If Not IsDBNull(GridView.GetFocusedRowCellValue(GridView.Columns("Picturepath"))) Then
            mpicturepath = GridView.GetFocusedRowCellValue(GridView.Columns("Picturepath"))
        End If

        If Not (mpicturepath = "") Then
            ShowPicture(mpicturepath)
        End If
    End Sub


End Class
