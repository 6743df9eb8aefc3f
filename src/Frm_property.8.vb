' Edit-form logic for a property record: it loads owner and contract details into text boxes,
' manages a grid of picture rows with a preview box, keeps profit in step with price and cost, and
' opens a map view for the entered coordinates. ShowOwncode and ShowArcard share one pattern: pick
' a provider from myDatabasetype, open the shared connection with myStrConn, run a one-parameter
' query and copy the first row into the form. BtnSeekArcard_Click reaches ShowArcard through a
' modal search form that hands back its choice in myFormParameterStrA. The grid handlers and
' BtnRefresh_Click all load pictures through ShowPicture.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Controls
Partial Public Class Frm_property
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the owner text boxes from the Arhistory row whose IDCard equals SeekCode; if no row
    ''' matches, the boxes keep their previous contents.
    ''' </summary>
    Private Sub ShowOwncode(ByVal SeekCode As String)

        ' Types 0, 1 and 2 select OleDb, SQL Server and MySQL objects. A new command is built on
        ' every call, so its parameter list starts empty and the single AddWithValue below is the
        ' only parameter.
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

        Dim myDs As DataSet
        Dim SqlStr As String = ""
        Dim myParam As String = "@IDCard"

        Dim myOleDr As OleDbDataReader
        Dim mySqlClientDr As SqlDataReader
        Dim myMySqlDr As MySqlDataReader

        Dim ex As Exception
        Dim i As Integer


        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb uses positional "?" placeholders, while the other providers bind by name. That
            ' is why the "@IDCard" name passed to AddWithValue still works with "?".
            If myDatabasetype = 0 Then myParam = "?"
            SqlStr = "Select * From Arhistory Where IDCard=" & myParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Parameters.AddWithValue("@IDCard", SeekCode)
                mySqldr = .ExecuteReader
            End With

            ' Only the first row is read. Any further rows with the same IDCard are ignored.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                TxtOwncode.Text = mySqldr.Item("IDCard")
                TxtOwntitle.Text = mySqldr.Item("Artitle")
                TxtOwnname.Text = mySqldr.Item("Arname")
                TxtOwnaddr1.Text = mySqldr.Item("Araddr1")
                ' ToString turns a DBNull in these optional columns into an empty string.
                TxtOwnaddr2.Text = mySqldr.Item("Araddr2").ToString()
                TxtOwntel.Text = mySqldr.Item("Artel").ToString()

            End If

            mySqldr.Close()
            myConn.Close()

        Catch ex

            ' Errors are reported to the user and the connection is closed. Text boxes filled
            ' before the failure keep their new values.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The first character of the card-type combo picks the search form: "1" for Frm_seekarcard,
    ''' "3" for Frm_seekloancard. Other types open nothing. Either way, focus moves to
    ''' TxtRefproduct.
    ''' </summary>
    Private Sub BtnSeekArcard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekArcard.Click
        Dim fm As Frm_seekarcard
        Dim fm1 As Frm_seekloancard


        If Mid(ComboArcardtype.Text, 1, 1) = "1" Then

            fm = New Frm_seekarcard
            fm.Location = New Point(129, 101)
            fm.ShowDialog(Me)


            ' After the modal search closes, a non-blank value in the shared myFormParameterStrA
            ' is taken as the contract number to load.
            If Trim(myFormParameterStrA).Length > 0 Then ShowArcard(myFormParameterStrA)

        End If

        If Mid(ComboArcardtype.Text, 1, 1) = "3" Then

            fm1 = New Frm_seekloancard
            fm1.Location = New Point(129, 101)
            fm1.ShowDialog(Me)

            If Trim(myFormParameterStrA).Length > 0 Then ShowArcard(myFormParameterStrA)

        End If

        TxtRefproduct.Focus()
    End Sub
    ''' <summary>
    ''' Puts into TxtRefproduct the Contractno of the first matching contract row. Connection
    ''' handling and placeholder rules are the same as in ShowOwncode.
    ''' </summary>
    Private Sub ShowArcard(ByVal SeekCode As String)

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

        Dim myDs As DataSet
        Dim SqlStr As String = ""
        Dim myParam As String = "@Contractno"

        Dim myOleDr As OleDbDataReader
        Dim mySqlClientDr As SqlDataReader
        Dim myMySqlDr As MySqlDataReader

        Dim ex As Exception
        Dim i As Integer


        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If myDatabasetype = 0 Then myParam = "?"
            ' Only type "3" reads Loancardhead. Every other type reads Arcardhead.
            If Mid(ComboArcardtype.Text, 1, 1) = "3" Then
                SqlStr = "Select * From Loancardhead Where Contractno=" & myParam & " "
            Else
                SqlStr = "Select * From Arcardhead Where Contractno=" & myParam & " "
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Parameters.AddWithValue("@Contractno", SeekCode)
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
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds a picture row with blank description and path. The second AddNewRow ends editing of the
    ''' first new row so it is kept, and the extra row it opens is then deleted.
    ''' </summary>
    Private Sub BtnAdditempic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditempic.Click

        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Picturedes"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Picturepath"), "")
        GridView.AddNewRow()
        GridView.DeleteRow(GridView.FocusedRowHandle())


    End Sub

    Private Sub BtnDeleteitempic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteitempic.Click

        GridView.DeleteRow(GridView.FocusedRowHandle())


    End Sub
    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        Dim strpic As String

        ' Convert.ToString turns a Nothing or DBNull path into an empty string, so an empty row
        ' skips ShowPicture.
        strpic = Convert.ToString(GridView.GetFocusedRowCellValue(GridView.Columns("Picturepath")))

        If Len(strpic) > 0 Then
            ShowPicture(strpic)
        End If


    End Sub
    Private Sub BtnSeekMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekMap.Click
        Seekmap()


    End Sub
    Private Sub Seekmap()

        WebBrowser.ScriptErrorsSuppressed = True
        WebBrowser.Visible = True

        Dim myLinkUrl As String = ""
        Dim ex As Exception

        If Trim(TxtLatitude.Text).Length > 0 And Trim(TxtLongitude.Text).Length > 0 Then

            If Trim(TxtLanddes1.Text).Length > 0 Then

                myLinkUrl = "http://maps.google.com/maps?q=" & TxtLatitude.Text & "," & TxtLongitude.Text & "(" & TxtLanddes1.Text & ")"

            Else
                myLinkUrl = "http://maps.google.com/maps?q=" & TxtLatitude.Text & "," & TxtLongitude.Text & ""

            End If

        Else

            If myLanguage = "TH" Then
                myLinkUrl = "https://www.google.co.th/maps"
            Else
                myLinkUrl = "http://maps.google.com"
            End If

        End If

        Try
            WebBrowser.ScriptErrorsSuppressed = True
            WebBrowser.Navigate(myLinkUrl)
        Catch ex
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub RpPictureadd_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpPictureadd.ButtonClick

        ' FilterIndex is 1-based, so the dialog opens on the Jpg filter.
        OpenFileDialog.Filter = "Jpg files (*.jpg)|*.jpg|Bitmap files(*.bmp)|*.bmp|Gif files(*.gif)|*.gif|All files (*.*)|*.*"

        OpenFileDialog.FilterIndex = 1

        If OpenFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub

        If OpenFileDialog.FileName.Length > 0 Then

            ' An existing description is kept. Only an empty one is filled with the bare file
            ' name, while the path column always gets the full path.
            If Len(GridView.GetFocusedRowCellValue("Picturedes")) = 0 Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Picturedes"), OpenFileDialog.SafeFileName)
            End If

            GridView.SetFocusedRowCellValue(GridView.Columns("Picturepath"), OpenFileDialog.FileName)

        End If


    End Sub

    ''' <summary>
    ''' Each time the grid raises this event, the focused row's picture is loaded, not the picture
    ''' of the row in e. A DBNull path is checked first because it cannot be assigned to a String.
    ''' </summary>
    Private Sub GridView_CustomRowCellEdit(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles GridView.CustomRowCellEdit
        Dim myPicturepath As String = ""

        If Not (IsDBNull(GridView.GetFocusedRowCellValue(GridView.Columns("Picturepath")))) Then
            myPicturepath = GridView.GetFocusedRowCellValue(GridView.Columns("Picturepath"))
        End If

        If Not (myPicturepath = "") Then
            ShowPicture(myPicturepath)
        End If

    End Sub

    ''' <summary>
    ''' The new image is assigned before the old one is disposed, so the control never shows a
    ''' disposed image. Image.FromFile keeps its file locked while the image is alive, and disposing
    ''' the old image releases its file.
    ''' </summary>
    Private Sub ShowPicture(ByVal path As String)
        Dim oldImage As System.Drawing.Image = Picture.Image
        Picture.Image = System.Drawing.Image.FromFile(path)
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Enter and Down move forward with Tab and Up moves back with Shift+Tab. Function keys run the
    ''' form's save, delete, clear, print ("P"), "D" print, close and mode-switch commands. Ctrl+L
    ''' passes this form's name through myFormParameterStrA to Frm_language, unless myVersion is
    ''' "SS".
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim fm As New Frm_language
                fm.Location = New Point(129, 101)
                fm.ShowDialog()
            End If
        End If

    End Sub

    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' While the grid has focus, KeyPreview is off so the form does not see key events before
        ' the grid does. Losing focus turns KeyPreview back on.
        Me.KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' Profit is recomputed when either price or cost is left. For example, a price of 1,500,000
    ''' and a cost of 1,200,000 give 300,000, and the result goes negative when cost is higher.
    ''' </summary>
    Private Sub TxtProperty_price_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtProperty_price.Leave
        TxtProfit.Value = TxtProperty_price.Value - TxtProperty_cost.Value

    End Sub

    Private Sub TxtProperty_cost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtProperty_cost.Leave
        TxtProfit.Value = TxtProperty_price.Value - TxtProperty_cost.Value
    End Sub

    ''' <summary>
    ''' Builds the same map URL as Seekmap but hides the embedded browser. Process.Start then hands
    ''' the URL to the system's default handler, and any failure is shown in a message box.
    ''' </summary>
    Private Sub BtnOpenWeb_Click(sender As System.Object, e As System.EventArgs) Handles BtnOpenWeb.Click

        WebBrowser.ScriptErrorsSuppressed = True
        WebBrowser.Visible = False


        Dim myLinkUrl As String = ""
        Dim ex As Exception

        If Trim(TxtLatitude.Text).Length > 0 And Trim(TxtLongitude.Text).Length > 0 Then

            If Trim(TxtLanddes1.Text).Length > 0 Then

                myLinkUrl = "http://maps.google.com/maps?q=" & TxtLatitude.Text & "," & TxtLongitude.Text & "(" & TxtLanddes1.Text & ")"

            Else
                myLinkUrl = "http://maps.google.com/maps?q=" & TxtLatitude.Text & "," & TxtLongitude.Text & ""

            End If

        Else

            If myLanguage = "TH" Then
                myLinkUrl = "https://www.google.co.th/maps"
            Else
                myLinkUrl = "http://maps.google.com"
            End If
        End If

        Try
            System.Diagnostics.Process.Start(myLinkUrl)
        Catch ex
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
