' Looks up a single code typed for the car stock report and shows it back on the form. It opens a
' fresh connection for the configured database kind and binds the code as a query parameter. The
' active tab and the checked option choose which table is searched: parts, brands, locations or
' customer history. On a match, the code goes into both range text boxes and the row's description
' goes into the label; with no match, all three are blanked.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.Base
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid
Imports System.Drawing.Drawing2D
Partial Public Class Frm_repcarstock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SeekCode is the value to find. Results go only to TxtCodebegin, TxtCodebegin2 and LabelDes.
    ''' The shared myConn, myCmd and mySqldr fields are overwritten on every call.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        ' 0 selects OleDb, 1 SQL Server and 2 MySQL. Any other value leaves myConn and myCmd as
        ' they were from earlier use.
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection : myCmd = New OleDbCommand
            Case 1 : myConn = New SqlConnection : myCmd = New SqlCommand
            Case 2 : myConn = New MySqlConnection : myCmd = New MySqlCommand
        End Select
        Dim sql As String = "" : Dim Adapter As DataSet
        Dim Dr_oledb As OleDbDataReader : Dim Dr_sql As SqlDataReader
        Dim Dr_mysql As MySqlDataReader
        Try
            With myConn
                ' An open connection is closed first because the connection string cannot be
                ' changed while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The command was created just above, so it holds only this one parameter. Every query
            ' below reuses it through SeekMark.
            Dim SeekParam As Object = myCmd.CreateParameter()
            SeekParam.ParameterName = "@SeekCode"
            ' A Nothing argument becomes an empty string, so the parameter never carries a null
            ' value.
            SeekParam.Value = If(SeekCode, "")
            myCmd.Parameters.Add(SeekParam)
            ' OleDb binds parameters by position and expects "?" in the SQL text. The SQL Server
            ' and MySQL providers match the "@SeekCode" name instead, which is why the marker
            ' depends on myDatabasetype.
            Dim SeekMark As String = If(myDatabasetype = 0, "?", "@SeekCode")
            ' Both code boxes are cleared up front so they end empty if no tab/option pair below
            ' runs. LabelDes is not cleared here and keeps its old text in that case.
            TxtCodebegin.Text = "" : TxtCodebegin2.Text = ""
            ' Tab 0 checks RadioButton1, 2, 4 or 27, and 8. Each check is a separate If, so if
            ' several were checked, the later lookup's results would overwrite the earlier ones.
            If TabControl.SelectedIndex = 0 Then
                If RadioButton1.Checked = True Then

                    ' Worked example: with SeekCode "A01" and a Car_part row whose Car_code is
                    ' "A01", both boxes show "A01" and the label shows that row's Car_part. With
                    ' no such row, all three are blank.
                    sql = "Select * From Car_part Where Car_code=" & SeekMark & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    ' Only the first row returned is used. HasRows reports whether the query
                    ' matched anything at all.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtCodebegin.Text = mySqldr.Item("Car_code")
                        TxtCodebegin2.Text = mySqldr.Item("Car_code")
                        ' AndAlso keeps the string comparison from running on a DBNull value. A
                        ' null or empty description therefore leaves the label blank.
                        If Not IsDBNull(mySqldr.Item("Car_part")) AndAlso mySqldr.Item("Car_part") <> "" Then
                            LabelDes.Text = mySqldr.Item("Car_part")
                        Else : LabelDes.Text = ""
                        End If
                    Else
                        TxtCodebegin.Text = "" : TxtCodebegin2.Text = "" : LabelDes.Text = ""
                    End If
                    ' The reader must be closed before the next ExecuteReader on the same
                    ' connection. A connection allows only one open reader at a time.
                    mySqldr.Close()
                End If

                ' This branch is the same lookup against Car_brand, keyed by Car_brandcode, with
                ' Car_brand used as the description.
                If RadioButton2.Checked = True Then

                    sql = "Select * From Car_brand Where Car_brandcode=" & SeekMark
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtCodebegin.Text = mySqldr.Item("Car_brandcode")
                        TxtCodebegin2.Text = mySqldr.Item("Car_brandcode")
                        If Not IsDBNull(mySqldr.Item("Car_brand")) AndAlso mySqldr.Item("Car_brand") <> "" Then
                            LabelDes.Text = mySqldr.Item("Car_brand")
                        Else
                            LabelDes.Text = ""
                        End If
                    Else
                        TxtCodebegin.Text = "" : TxtCodebegin2.Text = "" : LabelDes.Text = ""
                    End If
                    mySqldr.Close()
                End If

                ' Either of the two location options triggers the Locationcode lookup, and
                ' Locationdes supplies the label text.
                If RadioButton4.Checked = True Or RadioButton27.Checked = True Then

                    sql = "Select * From Locationcode Where Locationcode=" & SeekMark
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtCodebegin.Text = mySqldr.Item("Locationcode")
                        TxtCodebegin2.Text = mySqldr.Item("Locationcode")
                        If Not IsDBNull(mySqldr.Item("Locationdes")) AndAlso mySqldr.Item("Locationdes") <> "" Then
                            LabelDes.Text = mySqldr.Item("Locationdes")
                        Else
                            LabelDes.Text = ""
                        End If
                    Else
                        TxtCodebegin.Text = "" : TxtCodebegin2.Text = "" : LabelDes.Text = ""
                    End If
                    mySqldr.Close()
                End If

                ' This branch searches customer history by IDCard and shows Arname as the
                ' description.
                If RadioButton8.Checked = True Then

                    sql = "Select * From Arhistory Where IDCard=" & SeekMark
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtCodebegin.Text = mySqldr.Item("IDCard")
                        TxtCodebegin2.Text = mySqldr.Item("IDCard")
                        If Not IsDBNull(mySqldr.Item("Arname")) AndAlso mySqldr.Item("Arname") <> "" Then
                            LabelDes.Text = mySqldr.Item("Arname")
                        Else
                            LabelDes.Text = ""
                        End If
                    Else
                        TxtCodebegin.Text = "" : TxtCodebegin2.Text = "" : LabelDes.Text = ""
                    End If
                    mySqldr.Close()
                End If
            End If
            ' Tab 1 repeats the same four lookups, driven by RadioButton13, 14, 16 and 20. It
            ' writes to the same three controls.
            If TabControl.SelectedIndex = 1 Then
                ' This branch repeats the Car_part lookup from tab 0 for the second tab's part
                ' option.
                If RadioButton13.Checked = True Then

                    sql = "Select * From Car_part Where Car_code=" & SeekMark & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtCodebegin.Text = mySqldr.Item("Car_code")
                        TxtCodebegin2.Text = mySqldr.Item("Car_code")
                        If Not IsDBNull(mySqldr.Item("Car_part")) AndAlso mySqldr.Item("Car_part") <> "" Then
                            LabelDes.Text = mySqldr.Item("Car_part")
                        Else
                            LabelDes.Text = ""
                        End If
                    Else
                        TxtCodebegin.Text = "" : TxtCodebegin2.Text = "" : LabelDes.Text = ""
                    End If
                    mySqldr.Close()
                End If
                ' This branch repeats the Car_brand lookup for the second tab.
                If RadioButton14.Checked = True Then

                    sql = "Select * From Car_brand Where Car_brandcode=" & SeekMark
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtCodebegin.Text = mySqldr.Item("Car_brandcode")
                        TxtCodebegin2.Text = mySqldr.Item("Car_brandcode")
                        If Not IsDBNull(mySqldr.Item("Car_brand")) AndAlso mySqldr.Item("Car_brand") <> "" Then
                            LabelDes.Text = mySqldr.Item("Car_brand")
                        Else
                            LabelDes.Text = ""
                        End If
                    Else
                        TxtCodebegin.Text = "" : TxtCodebegin2.Text = "" : LabelDes.Text = ""
                    End If
                    mySqldr.Close()
                End If
                ' This branch repeats the location lookup for the second tab, here with a single
                ' option.
                If RadioButton16.Checked = True Then

                    sql = "Select * From Locationcode Where Locationcode=" & SeekMark
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtCodebegin.Text = mySqldr.Item("Locationcode")
                        TxtCodebegin2.Text = mySqldr.Item("Locationcode")
                        If Not IsDBNull(mySqldr.Item("Locationdes")) AndAlso mySqldr.Item("Locationdes") <> "" Then
                            LabelDes.Text = mySqldr.Item("Locationdes")
                        Else
                            LabelDes.Text = ""
                        End If
                    Else
                        TxtCodebegin.Text = "" : TxtCodebegin2.Text = "" : LabelDes.Text = ""
                    End If
                    mySqldr.Close()
                End If
                ' This branch repeats the IDCard lookup against Arhistory for the second tab.
                If RadioButton20.Checked = True Then

                    sql = "Select * From Arhistory Where IDCard=" & SeekMark
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtCodebegin.Text = mySqldr.Item("IDCard")
                        TxtCodebegin2.Text = mySqldr.Item("IDCard")
                        If Not IsDBNull(mySqldr.Item("Arname")) AndAlso mySqldr.Item("Arname") <> "" Then
                            LabelDes.Text = mySqldr.Item("Arname")
                        Else
                            LabelDes.Text = ""
                        End If
                    Else
                        TxtCodebegin.Text = "" : TxtCodebegin2.Text = "" : LabelDes.Text = ""
                    End If
                    mySqldr.Close()
                End If
            End If
            ' The connection is closed once all lookups finish, so no open connection is kept
            ' between calls.
            myConn.Close()
        Catch ex As Exception
            ' Any provider or conversion error ends the lookup early. The message is shown with
            ' the mErrorMsg prefix, the connection is closed, and the controls keep whatever was
            ' written before the failure.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
End Class
