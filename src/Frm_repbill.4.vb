' Looks up one code the user typed and fills the start-code box with the stored key, and mDes with
' the matching title and name. The tab page, the checked radio button and the card-type combo
' decide which table is searched. ShowData makes a new connection and command for the provider
' chosen by myDatabasetype. It builds the query with the marker from SeekPlaceholder and binds the
' value through SetSeekParameter, which must run after CommandText is set and before
' ExecuteReader. The toolbar handlers close the form or call PrintData with a mode letter.
#Region "Imports"
Imports DevComponents.DotNetBar
Imports DevComponents.AdvTree
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
#End Region
Partial Public Class Frm_repbill
    Inherits System.Windows.Forms.Form

#Region "Declaration"

#End Region

#Region "Functions"

    Private Function SeekPlaceholder() As String

        If myDatabasetype = 0 Then Return "?"
        Return "@SeekCode"

    End Function

    ''' <summary>
    ''' Binds the single seek value to the shared myCmd, so myCmd must already hold the command for
    ''' the current provider. CreateParameter yields that provider's own parameter type. With OleDb
    ''' the name is ignored and the value fills the one "?" by position.
    ''' </summary>
    Private Sub SetSeekParameter(ByVal SeekCode As String)

        ' Declared as Object so the same late-bound code works for the OleDb, SqlClient and MySQL
        ' parameter types.
        Dim _Param As Object

        ' Clearing first means a second lookup on the same command does not add a duplicate
        ' @SeekCode.
        myCmd.Parameters.Clear()
        _Param = myCmd.CreateParameter()
        _Param.ParameterName = "@SeekCode"
        _Param.Value = SeekCode
        myCmd.Parameters.Add(_Param)

    End Sub

    Private Sub ShowData(ByVal SeekCode As String)

        Dim _Query As String

        ' An empty code returns at once: no connection is opened and neither text box nor mDes
        ' changes.
        If SeekCode.Length = 0 Then Exit Sub

        ' 0 selects OleDb, 1 SqlClient and 2 MySQL. Any other value leaves myConn and myCmd as
        ' they were before the call.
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

        _Query = ""

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Tab 0 writes its result into TxtCodebegin and tab 1 into TxtCodebegin2. Any other
            ' tab runs no query.
            If TabControl.SelectedIndex = 0 Then

                If RadioButton5.Checked Then

                    _Query = "Select * From Personcode Where Personcode=" & SeekPlaceholder()

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = _Query
                        .Connection = myConn
                        SetSeekParameter(SeekCode)
                        mySqldr = .ExecuteReader
                    End With

                    ' Only the first matching row is read. If nothing matches, the text box and
                    ' mDes keep their previous values.
                    mySqldr.Read()

                    If mySqldr.HasRows = True Then

                        ' The box takes the code exactly as stored. mDes joins title and name with
                        ' one space, so title "Mr" and name "Smith" give "Mr Smith". A blank
                        ' stored code clears mDes instead.
                        TxtCodebegin.Text = mySqldr.Item("Personcode")
                        If TxtCodebegin.Text <> "" Then
                            mDes = mySqldr.Item("Persontitle") & " " & mySqldr.Item("Personname")
                        Else
                            mDes = ""
                        End If
                    End If

                    mySqldr.Close()

                End If

                If RadioButton6.Checked Then

                    ' Index 1 searches card contracts in Arcardhead and index 2 credit contracts
                    ' in Arcredithead. Both use Artitle and Arname for the description. Any other
                    ' index runs no query.
                    If ComboCardtype.SelectedIndex = 1 Then

                        _Query = "Select * From Arcardhead Where Contractno=" & SeekPlaceholder()

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = _Query
                            .Connection = myConn
                            SetSeekParameter(SeekCode)
                            mySqldr = .ExecuteReader
                        End With

                        mySqldr.Read()

                        If mySqldr.HasRows = True Then

                            TxtCodebegin.Text = mySqldr.Item("Contractno")

                            If TxtCodebegin.Text <> "" Then
                                mDes = mySqldr.Item("Artitle") & " " & mySqldr.Item("Arname")
                            Else
                                mDes = ""
                            End If

                        End If

                        mySqldr.Close()

                    ElseIf ComboCardtype.SelectedIndex = 2 Then

                        _Query = "Select * From Arcredithead Where Contractno=" & SeekPlaceholder()

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = _Query
                            .Connection = myConn
                            SetSeekParameter(SeekCode)
                            mySqldr = .ExecuteReader
                        End With

                        mySqldr.Read()

                        If mySqldr.HasRows = True Then

                            TxtCodebegin.Text = mySqldr.Item("Contractno")

                            If TxtCodebegin.Text <> "" Then
                                mDes = mySqldr.Item("Artitle") & " " & mySqldr.Item("Arname")
                            Else
                                mDes = ""
                            End If

                        End If

                        mySqldr.Close()

                    End If

                End If

                ' Same person lookup as RadioButton5. If both buttons are checked, this one runs
                ' later and its values overwrite the earlier ones.
                If RadioButton12.Checked Then

                    _Query = "Select * From Personcode Where Personcode=" & SeekPlaceholder()

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = _Query
                        .Connection = myConn
                        SetSeekParameter(SeekCode)
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()

                    If mySqldr.HasRows = True Then

                        TxtCodebegin.Text = mySqldr.Item("Personcode")
                        If TxtCodebegin.Text <> "" Then
                            mDes = mySqldr.Item("Persontitle") & " " & mySqldr.Item("Personname")
                        Else
                            mDes = ""
                        End If
                    End If

                    mySqldr.Close()

                End If

            ElseIf TabControl.SelectedIndex = 1 Then

                ' The second tab mirrors the first, with a person lookup and a contract lookup
                ' chosen by ComboCardtype2.
                If RadioButton17.Checked Then

                    _Query = "Select * From Personcode Where Personcode=" & SeekPlaceholder()

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = _Query
                        .Connection = myConn
                        SetSeekParameter(SeekCode)
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()

                    If mySqldr.HasRows = True Then

                        TxtCodebegin2.Text = mySqldr.Item("Personcode")
                        If TxtCodebegin2.Text <> "" Then
                            mDes = mySqldr.Item("Persontitle") & " " & mySqldr.Item("Personname")
                        Else
                            mDes = ""
                        End If
                    End If

                    mySqldr.Close()

                End If

                If RadioButton18.Checked Then

                    ' Same card-type rule as ComboCardtype: 1 searches Arcardhead, 2 searches
                    ' Arcredithead, and anything else leaves TxtCodebegin2 unchanged.
                    If ComboCardtype2.SelectedIndex = 1 Then

                        _Query = "Select * From Arcardhead Where Contractno=" & SeekPlaceholder()

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = _Query
                            .Connection = myConn
                            SetSeekParameter(SeekCode)
                            mySqldr = .ExecuteReader
                        End With

                        mySqldr.Read()

                        If mySqldr.HasRows = True Then

                            TxtCodebegin2.Text = mySqldr.Item("Contractno")

                            If TxtCodebegin2.Text <> "" Then
                                mDes = mySqldr.Item("Artitle") & " " & mySqldr.Item("Arname")
                            Else
                                mDes = ""
                            End If

                        End If

                        mySqldr.Close()

                    ElseIf ComboCardtype2.SelectedIndex = 2 Then

                        _Query = "Select * From Arcredithead Where Contractno=" & SeekPlaceholder()

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = _Query
                            .Connection = myConn
                            SetSeekParameter(SeekCode)
                            mySqldr = .ExecuteReader
                        End With

                        mySqldr.Read()

                        If mySqldr.HasRows = True Then

                            TxtCodebegin2.Text = mySqldr.Item("Contractno")

                            If TxtCodebegin2.Text <> "" Then
                                mDes = mySqldr.Item("Artitle") & " " & mySqldr.Item("Arname")
                            Else
                                mDes = ""
                            End If

                        End If

                        mySqldr.Close()

                    End If

                End If

            End If


            ' Each branch has already closed its reader, so this second close has no further
            ' effect when a lookup ran.
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception

            ' On any failure the user sees mErrorMsg followed by the exception text. Fields filled
            ' before the failure keep their new values, and the connection is still closed here.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()

        End Try

    End Sub

#End Region

    Private Sub ToolStripExit_Click(sender As Object, e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Passes "P" to PrintData.
    ''' </summary>
    Private Sub ToolStripPrint_Click(sender As Object, e As EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    ''' <summary>
    ''' Passes "D" to PrintData, the only difference from the Print button.
    ''' </summary>
    Private Sub ToolStripDesign_Click(sender As Object, e As EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

End Class
