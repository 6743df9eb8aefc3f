' Looks up one car code in the Car_part table and copies the code and its part description into
' the form's range text boxes and LabelDes1, using radio-button state to choose which boxes are
' filled. The toolbar print and design buttons hand off to PrintData. ShowData1 picks the
' connection and command classes from myDatabasetype, opens myConn with myStrConn and binds the
' search value through SetSeekCodeParameter before each query. myConn, myCmd and mySqldr are
' shared fields reused on every call.
Imports System.Data
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Components

Partial Public Class Frm_repcarstock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Text placed before the exception message in the error box.
    ''' </summary>
    Dim mErrorMsg As String

    Private Sub ShowData1(ByVal SeekCode As String)
        ' Any value other than 0, 1 or 2 leaves myConn and myCmd holding the objects from the
        ' previous call.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand

            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand

        End Select

        Dim strSql As String = ""
        Dim rsTMP As DataSet

        Try
            With myConn
                ' A connection string cannot be changed while the connection is open, so an open
                ' connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The first end box is kept only while RadioButton5 or RadioButton17 is checked, and
            ' the second only while RadioButton17 is checked.
            If RadioButton5.Checked = False And RadioButton17.Checked = False Then
                TxtCodeend.Text = ""
            End If

            If RadioButton17.Checked = False Then
                TxtCodeend2.Text = ""
            End If
            If RadioButton4.Checked = True Or RadioButton16.Checked = True Then

                ' OleDb takes positional "?" markers, so for type 0 the parameter is matched by
                ' position and its @SeekCode name is not used.
                strSql = "Select * From Car_part Where Car_code=" & If(myDatabasetype = 0, "?", "@SeekCode")

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    SetSeekCodeParameter(SeekCode)
                    mySqldr = .ExecuteReader()
                End With

                ' Only the first matching row is read, and HasRows still reports that a row exists
                ' after the Read.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtCodeend.Text = mySqldr.Item("Car_code")
                    TxtCodeend2.Text = mySqldr.Item("Car_code")
                    ' AndAlso stops before the string comparison, so a DBNull description never
                    ' reaches the <> test.
                    If Not IsDBNull(mySqldr.Item("Car_part")) AndAlso mySqldr.Item("Car_part") <> "" Then
                        LabelDes1.Text = mySqldr.Item("Car_part")
                    Else
                        LabelDes1.Text = ""
                    End If
                Else
                    TxtCodeend.Text = ""
                    TxtCodeend2.Text = ""
                    LabelDes1.Text = ""
                End If

                mySqldr.Close()
            End If
            ' Runs the same lookup but fills Txtcode3 and Txtcode32. If both branches run, this
            ' one overwrites LabelDes1.
            If RadioButton5.Checked = True Or RadioButton17.Checked = True Then

                strSql = "Select * From Car_part Where Car_code=" & If(myDatabasetype = 0, "?", "@SeekCode")

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    SetSeekCodeParameter(SeekCode)
                    mySqldr = .ExecuteReader()
                End With

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    Txtcode3.Text = mySqldr.Item("Car_code")
                    Txtcode32.Text = mySqldr.Item("Car_code")
                    If Not IsDBNull(mySqldr.Item("Car_part")) AndAlso mySqldr.Item("Car_part") <> "" Then
                        LabelDes1.Text = mySqldr.Item("Car_part")
                    Else
                        LabelDes1.Text = ""
                    End If
                Else
                    Txtcode3.Text = ""
                    Txtcode32.Text = ""
                    LabelDes1.Text = ""
                End If

                mySqldr.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Reached when the open or a query fails, and it also closes the connection after a
            ' failed query.
            myConn.Close()
        End Try
    End Sub

    Private Sub SetSeekCodeParameter(ByVal SeekCode As String)
        ' myCmd is reused, so without Clear a second lookup would hold two @SeekCode parameters.
        myCmd.Parameters.Clear()
        ' The parameter is declared as Object so that one late-bound body serves the parameter
        ' type of each of the three providers.
        Dim seekParam As Object = myCmd.CreateParameter()
        seekParam.ParameterName = "@SeekCode"
        ' A Nothing code is sent as an empty string rather than as a null value.
        seekParam.Value = If(SeekCode, "")
        myCmd.Parameters.Add(seekParam)
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

End Class
