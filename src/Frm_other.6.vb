' Loads one row of the Other table into edit controls, prints it or opens it in the report
' designer, and opens a search dialog for other parts. Every database step picks its provider from
' myModule.myDatabasetype (0 OleDb, 1 SqlClient, 2 MySQL) and stores the new objects in the shared
' module fields myConn, myCmd, myAdapter and mySqldr. Because those fields are shared, each method
' rebuilds them before use and closes the connection when it is done. ShowOther reads the record
' through a data reader and the pictures through an adapter. PrintData fills a DataSet for the
' report and then writes an access-log row inside a transaction.
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Frm_other
    Inherits System.Windows.Forms.Form

#Region " Show Item "
    ''' <summary>
    ''' Fills the form from the row whose OtherID equals SeekCode. When no row matches, the
    ''' controls, the title and the picture grid keep their earlier contents, and only the previous
    ''' picture is cleared.
    ''' </summary>
    Private Sub ShowOther(ByVal SeekCode As String)
        ' Any other type value keeps whatever objects the module fields already hold.
        Select Case myModule.myDatabasetype
            Case 0
                myModule.myConn = New OleDbConnection
                myModule.myCmd = New OleDbCommand
            Case 1
                myModule.myConn = New SqlConnection
                myModule.myCmd = New SqlCommand
            Case 2
                myModule.myConn = New MySqlConnection
                myModule.myCmd = New MySqlCommand
        End Select
        Dim myDs As DataSet
        Dim mySql As String = ""

        Try
            If myModule.myConn.State = ConnectionState.Open Then myModule.myConn.Close()
            myModule.myConn.ConnectionString = myModule.myStrConn
            myModule.myConn.Open()
            With myModule.myCmd
                ' Disposing the old image releases its resources before the reference is dropped,
                ' so switching records does not leave bitmaps behind.
                If Not (Me.Pictures.Image Is Nothing) Then
                    Me.Pictures.Image.Dispose()
                    Me.Pictures.Image = Nothing
                End If

                mySql = "Select * From Other Where OtherID=@OtherID "
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myModule.myConn
                ' If(SeekCode, "") turns Nothing into an empty string, so the parameter always has
                ' a value. OleDb binds parameters by position, so the name only matters for the
                ' other providers.
                .Parameters.AddWithValue("@OtherID", If(SeekCode, ""))
                myModule.mySqldr = .ExecuteReader
            End With

            ' Read moves to the first row so that Item can be used. HasRows reports whether the
            ' result has any row at all.
            myModule.mySqldr.Read()
            If myModule.mySqldr.HasRows = True Then
                Me.Text = myModule.SetMode(mFormtext, "Edit")
                TxtOtherID.Text = myModule.mySqldr.Item("OtherID")
                TxtOther_code.Text = myModule.mySqldr.Item("Other_code")
                TxtOther_part.Text = myModule.mySqldr.Item("Other_part")
                TxtOther_brandcode.Text = myModule.mySqldr.Item("Other_brandcode")
                TxtOther_brand.Text = myModule.mySqldr.Item("Other_brand")
                TxtOtherdes1.Text = myModule.mySqldr.Item("Otherdes1")
                TxtOtherdes2.Text = myModule.mySqldr.Item("Otherdes2")
                TxtOtherdes3.Text = myModule.mySqldr.Item("Otherdes3")
                TxtOtherdes4.Text = myModule.mySqldr.Item("Otherdes4")
                TxtOtherdes5.Text = myModule.mySqldr.Item("Otherdes5")
                ' Other_status is stored starting at 1 while the combo index starts at 0, so
                ' status 1 selects index 0 and status 3 selects index 2.
                ComboOther_status.SelectedIndex = myModule.mySqldr.Item("Other_status") - 1
                TxtRefproduct.Text = myModule.mySqldr.Item("Refproduct")
                ' ARCardtype "1" maps to index 0 and "2" maps to index 1. Any other value,
                ' including an empty one, maps to index 2.
                If myModule.mySqldr.Item("ARCardtype") = "1" Then
                    ComboArcardtype.SelectedIndex = 0
                ElseIf myModule.mySqldr.Item("ARCardtype") = "2" Then
                    ComboArcardtype.SelectedIndex = 1
                Else
                    ComboArcardtype.SelectedIndex = 2
                End If
                TxtOther_cost.Value = myModule.mySqldr.Item("Other_cost")
                TxtOther_price.Value = myModule.mySqldr.Item("Other_price")
                TxtProfit.Value = myModule.mySqldr.Item("Profit")
                TxtOther_count.Text = myModule.mySqldr.Item("Other_count")
                ' Only "N" selects index 1. Every other stock flag selects index 0.
                If myModule.mySqldr.Item("Other_stock") = "N" Then
                    ComboOther_stock.SelectedIndex = 1
                Else
                    ComboOther_stock.SelectedIndex = 0
                End If
                TxtOther_locationcode.Text = myModule.mySqldr.Item("Other_locationcode")
                TxtOther_locationdes.Text = myModule.mySqldr.Item("Other_locationdes")

                ' The reader must be closed before the adapter runs on the same connection,
                ' because the connection carries only one open reader at a time.
                myModule.mySqldr.Close()
                ' Sorting by Picturedes shows the grid rows in description order.
                mySql = "Select * From Otherpicture  Where OtherID=@OtherID Order by  Picturedes"
                Select Case myModule.myDatabasetype
                    Case 0
                        myModule.myAdapter = New OleDbDataAdapter
                        myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                    Case 1
                        myModule.myAdapter = New SqlDataAdapter
                        myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                    Case 2
                        myModule.myAdapter = New MySqlDataAdapter
                        myModule.myAdapter.SelectCommand = New MySqlCommand(mySql, myModule.myConn)
                End Select
                myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@OtherID", If(SeekCode, ""))
                myDs = New DataSet
                myModule.myAdapter.Fill(myDs, "Otherpicture")
                Me.GridControl.DataSource = myDs.Tables("Otherpicture")
            End If
            ' This second Close covers the path where no row was found. On the found path the
            ' reader is already closed.
            myModule.mySqldr.Close()

            myModule.myConn.Close()
        Catch ex As Exception
            ' The message starts with mErrorMsg, and the connection is closed so the next call
            ' starts fresh.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myModule.myConn.Close()
        End Try
    End Sub
#End Region

#Region "Print Data"
    ''' <summary>
    ''' "P" means view the report.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    ''' <summary>
    ''' "D" means open the report in the designer.
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' mChkprintdata "P" is checked against mCanprint, and any other value against mCandesign. A
    ''' value of "N" leaves the method without any message.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If
        ' Only the connection is created here. The command is built per provider later, just
        ' before logging.
        Select Case myModule.myDatabasetype
            Case 0
                myModule.myConn = New OleDbConnection
            Case 1
                myModule.myConn = New SqlConnection
            Case 2
                myModule.myConn = New MySqlConnection
        End Select

        Dim myDs As DataSet
        Dim myReport As Stimulsoft.Report.StiReport = New Stimulsoft.Report.StiReport
        Dim myrptName As String
        Dim mySql As String = ""
        ' Only one of these three transaction variables is used, depending on the provider.
        Dim myTrans As OleDbTransaction
        Dim myTran As SqlTransaction
        Dim myTran2 As MySqlTransaction

        ' The report file is located under myReportPath, for example ...\Rep_Other.mrt.
        myrptName = myModule.myReportPath & "\" & "Rep_Other.mrt"

        Try
            Cursor.Current = Cursors.WaitCursor

            With myModule.myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With

            mySql = "Select * From Other where OtherID=@OtherID Order By Refproduct"
            Select Case myModule.myDatabasetype
                Case 0
                    myModule.myAdapter = New OleDbDataAdapter
                    myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                Case 1
                    myModule.myAdapter = New SqlDataAdapter
                    myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                Case 2
                    myModule.myAdapter = New MySqlDataAdapter
                    myModule.myAdapter.SelectCommand = New MySqlCommand(mySql, myModule.myConn)
            End Select
            ' The filter uses the ID currently in TxtOtherID, so the output matches what the form
            ' shows.
            myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@OtherID", TxtOtherID.Text)
            myDs = New DataSet
            myModule.myAdapter.Fill(myDs, "Other")

            mySql = "Select * From Otherpicture Where OtherID=@OtherID "
            Select Case myModule.myDatabasetype
                Case 0
                    myModule.myAdapter = New OleDbDataAdapter
                    myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                Case 1
                    myModule.myAdapter = New SqlDataAdapter
                    myModule.myAdapter.SelectCommand = New SqlCommand(mySql, myModule.myConn)
                Case 2
                    myModule.myAdapter = New MySqlDataAdapter
                    myModule.myAdapter.SelectCommand = New MySqlCommand(mySql, myModule.myConn)
            End Select
            myModule.myAdapter.SelectCommand.Parameters.AddWithValue("@OtherID", TxtOtherID.Text)
            ' Both tables go into one DataSet under the names Other and Otherpicture, and those
            ' are the names the report sees after RegData.
            myModule.myAdapter.Fill(myDs, "Otherpicture")

            ' The empty check applies to printing only, so the designer still opens when no rows
            ' are found.
            If mChkprintdata = "P" Then
                If myDs.Tables("Other").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myModule.myConn.Close()
                    Exit Sub
                End If
            End If

            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(myrptName)
            ' Report variables are set through the compiled report's indexer, so Compile has to
            ' run first.
            myReport.Compile()

            myReport("Companyname") = myModule.myCompanyName
            ' The two address lines are joined with one space.
            myReport("Companyaddr") = myModule.myCompanyAddr1 & " " & myModule.myCompanyAddr2
            myReport("Companytel") = myModule.myCompanyTel
            myReport("Printname") = myModule.myUserName

            myReport.RegData(myDs)
            If mChkprintdata = "P" Then
                myReport.Show()
            Else
                myReport.Design()
            End If

            ' Logging happens after the viewer or designer returns. It records "P" for a print and
            ' "S" for a design session, inside a ReadCommitted transaction that is committed right
            ' after the single log call. If logging throws, Commit is skipped and Catch shows the
            ' error.
            Select Case myModule.myDatabasetype
                Case 0
                    myModule.myCmd = New OleDbCommand
                    myTrans = myModule.myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        myModule.SaveLogAccess(Me.Text, Me.Name, TxtOtherID.Text, "P", "", myModule.myConn, myModule.myCmd, myTrans)
                    Else
                        myModule.SaveLogAccess(Me.Text, Me.Name, TxtOtherID.Text, "S", "", myModule.myConn, myModule.myCmd, myTrans)
                    End If
                    myTrans.Commit()
                Case 1
                    myModule.myCmd = New SqlCommand
                    myTran = myModule.myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        myModule.SaveLogSQLServer(Me.Text, Me.Name, TxtOtherID.Text, "P", "", myModule.myConn, myModule.myCmd, myTran)
                    Else
                        myModule.SaveLogSQLServer(Me.Text, Me.Name, TxtOtherID.Text, "S", "", myModule.myConn, myModule.myCmd, myTran)
                    End If
                    myTran.Commit()
                Case 2
                    myModule.myCmd = New MySqlCommand
                    myTran2 = myModule.myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        myModule.SaveLogMySQL(Me.Text, Me.Name, TxtOtherID.Text, "P", "", myModule.myConn, myModule.myCmd, myTran2)
                    Else
                        myModule.SaveLogMySQL(Me.Text, Me.Name, TxtOtherID.Text, "S", "", myModule.myConn, myModule.myCmd, myTran2)
                    End If
                    myTran2.Commit()
            End Select

            ' Closing here and again in Finally does no harm, because closing an already closed
            ' connection has no effect.
            myModule.myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Finally also runs on the early Exit Sub inside Try, so the cursor and the connection
            ' are reset on every path.
            Cursor.Current = Cursors.Default
            myModule.myConn.Close()
        End Try
    End Sub
#End Region

#Region "Seek Other Code"
    ''' <summary>
    ''' Shows the search dialog modally at a fixed screen position. After it closes, the selection
    ''' is read from myModule.myFormParameterStrA, and an empty string skips loading.
    ''' </summary>
    Private Sub BtnSeekOther_code_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekOther_code.Click
        Dim FORM As New Frm_seekotherpart

        FORM.Location = New Point(129, 101)
        FORM.ShowDialog(Me)
        If myModule.myFormParameterStrA.Length > 0 Then
            ShowOtherpart(myModule.myFormParameterStrA)
        End If
        ' Focus returns to the code box whether or not a part was chosen.
        Me.TxtOther_code.Focus()
    End Sub
#End Region

End Class
