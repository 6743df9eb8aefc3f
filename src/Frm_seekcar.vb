''' <summary>
''' Lets the user find rows of the Car table by a contains-match on Car_machineno, Car_regno,
''' Car_brand or Refproduct, and returns the chosen Car_machineno through the shared
''' myFormParameterStrA. Load applies the language file, resets to a machine-number search and, when
''' mySeekauto is "Y", searches at once. SeekData opens a new connection of the kind myDatabasetype
''' selects and binds the filled Car table to the grid. A double-click, or Enter while the grid has
''' focus, stores the focused row's machine number and closes the form.
''' </summary>
Public Class Frm_seekcar
    ''' <summary>
    ''' Prefix of the failure warning, followed by ex.Message; a MSG,ERR entry in the language file
    ''' replaces it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekcar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        Call ClearText()
        ' The caller reads the chosen Car_machineno here; empty when the form closes without a pick.
        myFormParameterStrA = ""
        ' The box is empty after ClearText, so the automatic search uses "%%" and lists every car
        ' whose Car_machineno is not null.
        If mySeekauto = "Y" Then
            Call SeekData()
        End If
    End Sub

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the startup folder and sends each comma-split line
    ''' to the ShowLang helper named by its first field; a missing file keeps the designer captions.
    ''' </summary>
    Public Sub SetLanguage()
        Dim mfile As String
        mfile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(mfile) Then
            Exit Sub
        End If
        Using vReader As System.IO.StreamReader = System.IO.File.OpenText(mfile)
            Dim vStr As String
            vStr = vReader.ReadLine()
            Do While Not vStr Is Nothing
                Dim strArr() As String = Split(vStr, ",")
                Select Case Trim(strArr(0))
                    Case "LAB", "BTN", "CHB", "TOT", "GRB", "TAB"
                        Call ShowLangText(Me, TabControl, ToolTip, strArr)
                    Case "RBT"
                        Call ShowLangRadio(Me, TabControl, strArr)
                    Case "FRM"
                        Call ShowLangForm(Me, strArr)
                    Case "TST", "TSP"
                        Call ShowLangToolStrip(Me, strArr)
                    Case "GRD"
                        Call ShowLangGrid(Me, GridView, strArr)
                    Case "MSG"
                        ' Only the ERR message replaces mErrorMsg; other MSG lines are ignored.
                        If strArr(1) = "ERR" Then
                            mErrorMsg = ShowLangMSG(strArr(1), strArr)
                        End If
                End Select
                vStr = vReader.ReadLine()
                ' A blank line ends reading early, and so does end of file, because Trim of
                ' Nothing gives an empty string.
                If Trim(vStr).Length = 0 Then Exit Do
            Loop
            vReader.Close()
        End Using
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    ''' <summary>
    ''' Builds one contains-match query on the chosen column, opens a new connection of the
    ''' configured kind, binds the pattern and fills the grid, showing a warning on any failure.
    ''' </summary>
    Private Sub SeekData()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim mSql As String = ""
        Dim myDataset As DataSet
        ' Typing 7K becomes "%7K%", so registration AB7K12 is found as well as 7K itself.
        Dim mSeek As String = "%" & TxtSeek.Text & "%"
        Dim mParam As String = "@Seek"
        ' "?" is the positional placeholder OleDb expects; SqlClient and MySQL match the name
        ' @Seek.
        If myDatabasetype = 0 Then mParam = "?"
        ' Machine number is the default column; RadioButton2 to RadioButton4 switch it, and only
        ' this fixed name is joined into the SQL.
        Dim mField As String = "Car_machineno"
        If RadioButton2.Checked = True Then mField = "Car_regno"
        If RadioButton3.Checked = True Then mField = "Car_brand"
        If RadioButton4.Checked = True Then mField = "Refproduct"
        mSql = "Select * From Car Where " & mField & " Like " & mParam & " Order By Car_machineno"

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter(New OleDb.OleDbCommand(mSql, myConn))
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter(New SqlClient.SqlCommand(mSql, myConn))
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn))
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue(mParam, mSeek)

            myDataset = New DataSet
            ' Each search fills a new DataSet, so the grid shows only its rows, ordered by
            ' Car_machineno.
            myAdapter.Fill(myDataset, "Car")
            GridControl.DataSource = myDataset.Tables("Car")
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Resets to a machine-number search with an empty pattern and focuses the search box.
    ''' </summary>
    Private Sub ClearText()
        TxtSeek.Text = ""
        RadioButton1.Checked = True
        TxtSeek.Focus()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' With no rows StrA keeps the empty string from Load, telling the caller nothing was
        ' chosen.
        If GridView.RowCount > 0 Then
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Car_machineno")
        End If
        Me.Close()
    End Sub

    Private Sub Frm_seekcar_KeyDown(ByVal sender As Object, _
       ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter on the list picks the focused row, as a double-click does.
        If GridControl.ContainsFocus Then
            If e.KeyCode = Keys.Return Then Call GridView_DoubleClick(sender, e)
        ElseIf e.KeyCode = Keys.Return Then
            ' Away from the grid, Enter and Down go to the next control and Up to the previous
            ' one.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        ' F4, F7 and F9 stand for Clear, Seek and Exit.
        If e.KeyCode = Keys.F4 Then
            Call ClearText()
        End If

        If e.KeyCode = Keys.F7 Then
            Call SeekData()
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If

        ' StrA is reused for this form's name just before Frm_language is shown modally.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then
                '---ผู้ใช้งานระบบมาตรฐาน ไม่สามารถใช้ได้---
            Else
                myFormParameterStrA = Me.Name
                Dim myfrmlang As New Frm_language
                myfrmlang.Location = New Point(129, 101)
                myfrmlang.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_seekcar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Stops the Enter character reaching the focused control after KeyDown has handled the
        ' key.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
End Class
