''' <summary>
''' Edits the language file of one other form as a grid and writes it back. Load takes the form name
''' from the shared myFormParameterStrA, which the calling form sets just before opening this
''' dialog, reads Language\&lt;name&gt;.ns into a six-column string table and binds it. Only the
''' three text columns can be changed. F2 or Save rewrites the file and closes, while F9 or Exit
''' closes without writing.
''' </summary>
Public Class Frm_language

    ''' <summary>
    ''' Language\&lt;form&gt;.ns of the form named in myFormParameterStrA, one row a line:
    ''' kind, name, parent, TH, EN, OT.
    ''' </summary>
    Dim mFileName As String = ""
    Dim mTable As DataTable

    Private Sub Frm_language_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFileName = Application.StartupPath & "\Language\" & myFormParameterStrA & ".ns"
        Me.Text = Me.Text & " : " & myFormParameterStrA
        mTable = New DataTable("Language")
        For Each mCol As String In New String() {"Kind", "Name", "Parent", "TH", "EN", "OT"}
            mTable.Columns.Add(mCol, GetType(String))
        Next
        If System.IO.File.Exists(mFileName) Then
            For Each mLine As String In System.IO.File.ReadAllLines(mFileName)
                ' Blank lines are skipped wherever they are, so they are gone after a save.
                If Trim(mLine).Length = 0 Then Continue For
                Dim mField() As String = Split(mLine, ",")
                Dim mRow As DataRow = mTable.NewRow
                ' Fields beyond six are dropped and missing ones stay empty. For example,
                ' "LAB,Label1,TabPage1,a,b,c,d" keeps everything up to "c".
                For i As Integer = 0 To Math.Min(mField.Length, 6) - 1
                    mRow(i) = mField(i)
                Next
                mTable.Rows.Add(mRow)
            Next
        End If
        GridLanguage.DataSource = mTable
        GridLanguage.Columns("Kind").ReadOnly = True
        GridLanguage.Columns("Name").ReadOnly = True
        GridLanguage.Columns("Parent").ReadOnly = True
    End Sub

    ''' <summary>
    ''' Writes the rows back in the same layout; that form shows them on its next Load.
    ''' </summary>
    Private Sub SaveData()
        ' EndEdit pushes the cell still being edited into mTable; without it that cell's new text
        ' would not be written.
        GridLanguage.EndEdit()
        Try
            ' CreateText replaces the whole file, so its rows come only from the table.
            Using FS As System.IO.StreamWriter = System.IO.File.CreateText(mFileName)
                For Each mRow As DataRow In mTable.Rows
                    FS.WriteLine(mRow("Kind") & "," & mRow("Name") & "," & mRow("Parent") & "," & mRow("TH") & "," & mRow("EN") & "," & mRow("OT"))
                Next
            End Using
            ' The dialog closes only after a complete write. On an error it stays open with the
            ' edits.
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูลได้ เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub Frm_language_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                SaveData()
            Case Keys.F9
                Me.Close()
        End Select
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
