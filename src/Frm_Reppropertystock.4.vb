' Looks up a code typed by the user and shows it, with its description, on the form's active tab,
' and lets the toolbar print or design the report. ShowData picks the ADO.NET provider from
' myDatabasetype and opens a new connection on each call. It then queries either Property_part or
' Landzone, depending on the tab and the checked radio button. AddSeekParameter binds the code to
' the shared command before each query. The Print and Design buttons both go to PrintData and
' differ only in the letter they pass.
Imports System.Windows
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports System.Math
Partial Public Class Frm_reppropertystock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ใช้แสดงข้อมลใน Text Box
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        Dim StrSql As String
        Dim myDr As OleDbDataReader
        Dim SqlDr As SqlClient.SqlDataReader
        Dim MySqlReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim Ex As Exception

        Dim n As Integer

        ' An empty code returns before any connection is made, so the text box and label keep
        ' their current values.
        If SeekCode.Length = 0 Then Exit Sub
        ' 0 selects OleDb, 1 SqlClient and 2 MySql, and each call builds fresh connection and
        ' command objects for that provider.
        Select Case myDatabasetype
            Case Is = 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDbCommand
            Case Is = 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case Is = 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        StrSql = ""
        ' OleDb binds parameters by position through "?", while SqlClient and MySql bind by name,
        ' so the marker here must match the name that AddSeekParameter gives.
        Dim SeekParam As String = If(myDatabasetype = 0, "?", "@SeekCode")
        Try
            With myConn
                ' A connection's ConnectionString cannot be changed while it is open, so any open
                ' state is closed before the string is assigned.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Tab 0 writes to TxtCodebegin1 and LbDes, and tab 1 writes to TxtCodebegin2 and
            ' LbDes2, while the radio buttons choose which table is searched.
            If TabControl.SelectedIndex = 0 Then
                If RadioButton1.Checked = True Then

                    StrSql = "Select * From Property_part Where Property_code=" & SeekParam
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = StrSql
                        .Connection = myConn
                        AddSeekParameter(SeekCode)
                        mySqldr = .ExecuteReader
                    End With

                    ' Read moves to the first matching row, and HasRows then says whether the code
                    ' exists. For example, a code with no row in Property_part clears both the
                    ' text box and the label.
                    mySqldr.Read()

                    If mySqldr.HasRows = True Then

                        TxtCodebegin1.Text = mySqldr("Property_code")
                        ' An empty Property_part value leaves the label blank; otherwise the label
                        ' shows that column's text.
                        If mySqldr("Property_part") <> "" Then
                            LbDes.Text = mySqldr("Property_part")
                        Else
                            LbDes.Text = ""
                        End If


                    Else
                        TxtCodebegin1.Text = ""
                        LbDes.Text = ""
                    End If
                    mySqldr.Close()

                End If
                ' Either RadioButton2 or RadioButton13 runs the land zone lookup, which puts the
                ' Landdes column in the label instead of a part name.
                If RadioButton2.Checked = True Or RadioButton13.Checked = True Then
                    StrSql = "Select * From Landzone Where Landzone=" & SeekParam
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = StrSql
                        .Connection = myConn
                        AddSeekParameter(SeekCode)
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()

                    If mySqldr.HasRows = True Then

                        TxtCodebegin1.Text = mySqldr("Landzone")
                        If mySqldr("Landdes") <> "" Then
                            LbDes.Text = mySqldr("Landdes")
                        Else
                            LbDes.Text = ""
                        End If

                    Else
                        TxtCodebegin1.Text = ""
                        LbDes.Text = ""
                    End If
                    mySqldr.Close()
                End If
            ElseIf TabControl.SelectedIndex = 1 Then

                'สัญญาเช่า
                If RadioButton6.Checked = True Then
                    StrSql = "Select * From Property_part Where Property_code=" & SeekParam
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = StrSql
                        .Connection = myConn
                        AddSeekParameter(SeekCode)
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()

                    If mySqldr.HasRows = True Then

                        TxtCodebegin2.Text = mySqldr("Property_code")
                        If mySqldr("Property_part") <> "" Then
                            LbDes2.Text = mySqldr("Property_part")
                        Else
                            LbDes2.Text = ""
                        End If


                    Else
                        TxtCodebegin2.Text = ""
                        LbDes2.Text = ""
                    End If
                    mySqldr.Close()
                End If

                ' This is the tab 1 version of the land zone lookup, with the same behaviour on a
                ' hit or a miss.
                If RadioButton7.Checked = True Then
                    StrSql = "Select * From Landzone Where Landzone=" & SeekParam
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = StrSql
                        .Connection = myConn
                        AddSeekParameter(SeekCode)
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()

                    If mySqldr.HasRows = True Then

                        TxtCodebegin2.Text = mySqldr("Landzone")
                        If mySqldr("Landdes") <> "" Then
                            LbDes2.Text = mySqldr("Landdes")
                        Else
                            LbDes2.Text = ""
                        End If

                    Else
                        TxtCodebegin2.Text = ""
                        LbDes2.Text = ""
                    End If
                    mySqldr.Close()
                End If


            End If
            mySqldr.Close()
            myConn.Close()
        Catch Ex
            MessageBox.Show(mErrorMsg & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            myConn.Close()
        End Try

    End Sub

    Private Sub AddSeekParameter(ByVal SeekCode As String)
        Dim Param As Object
        ' The command is shared across queries, so it is cleared first to carry only this single
        ' code parameter.
        myCmd.Parameters.Clear()
        Param = myCmd.CreateParameter()
        Param.ParameterName = "@SeekCode"
        Param.Value = SeekCode
        myCmd.Parameters.Add(Param)
    End Sub

    ''ย่อ Tooltip Event Click
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        ' Printing and designing share PrintData, and only the mode letter passed to it differs.
        PrintData("P")
    End Sub
    ''ย่อ Tooltip Event Click
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

End Class
