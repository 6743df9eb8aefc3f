' Loads one contract into the deposit form by contract number, using OleDb, SQL Server or MySQL
' objects depending on myDatabasetype. If a Deposithead row exists, the form switches to edit
' mode, fills the header fields and binds the Depositdetail and Depositref grids. Otherwise it
' takes the header from Arcardhead, looks up address and phone in Arhistory by ID card, and calls
' SetTemp. The class-level myConn, myCmd, mySqldr and myAdapter are shared by every step. mChkLoop
' stays False while loading and becomes True only when the whole load finishes without an
' exception.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class Frm_deposit
    Inherits System.Windows.Forms.Form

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

        Dim ds As DataSet
        Dim mySql As String = ""
        mChkLoop = False
        Dim Remaining As Decimal
        ' OleDb only understands positional "?" placeholders, while the other providers need the
        ' named @SeekCode. Each command still adds a parameter called @SeekCode. OleDb ignores
        ' that name and binds by position, so every query here must keep exactly one placeholder.
        Dim paramMark As String = If(myDatabasetype = 0, "?", "@SeekCode")

        Try
            ' An empty code returns before any connection is opened, leaving mChkLoop False.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                ' The connection string cannot be reassigned while the connection is open, so a
                ' connection left open earlier is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Deposithead  Where Contractno=" & paramMark & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekCode", SeekCode)

                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first row, the only one used. HasRows reports whether the query
            ' returned anything at all.
            mySqldr.Read()

            If mySqldr.HasRows = True Then   'มี Deposit
                Me.Text = SetMode(mFormtext, "Edit")
                Me.TxtContractno.Text = mySqldr("Contractno")
                Me.TxtIDCard.Text = mySqldr("IDCard")
                Me.TxtArtitle.Text = mySqldr("Artitle")
                Me.TxtArname.Text = mySqldr("Arname")
                Me.TxtAraddr1.Text = mySqldr("Araddr1")
                Me.TxtAraddr2.Text = mySqldr("Araddr2")
                Me.TxtArtel.Text = mySqldr("Artel")
                Me.TxtPayround.Value = mySqldr("Payround")
                ' Cardtype is stored starting at 1 but the combo index starts at 0, so Cardtype 2
                ' selects index 1. A blank value gives Val 0, which sets index -1 and clears the
                ' selection.
                Me.ComboCardtype.SelectedIndex = Val(mySqldr("Cardtype")) - 1
                ' The reader must be closed before the adapter runs another query on the same
                ' connection, because an open reader blocks further commands on it.
                mySqldr.Close()

                mySql = "Select * From Depositdetail  Where Contractno=" & paramMark & " Order by  Item"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@SeekCode", SeekCode)

                ds = New DataSet()
                myAdapter.Fill(ds, "Depositdetail")

                Me.GridControlDetail.DataSource = ds.Tables("Depositdetail")
                Me.GridViewDetail.UpdateTotalSummary()
                ' UpdateTotalSummary recalculates the grid footer for the newly bound rows, so the
                ' Depositremain summary reflects this contract. The result is rounded half away
                ' from zero to two places, e.g. 10.005 becomes 10.01.
                Remaining = Math.Round(Me.Depositremain.SummaryItem.SummaryValue, 2, MidpointRounding.AwayFromZero)
                Me.TxtTotalremain.Value = Remaining

                mySql = "Select * From Depositref  Where Contractno=" & paramMark & " Order by  Item"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@SeekCode", SeekCode)

                ds = New DataSet()
                myAdapter.Fill(ds, "Depositref")

                Me.GridControlRef.DataSource = ds.Tables("Depositref")

            Else    'ไม่มี Deposit

                ' Closed here so myCmd can run the Arcardhead query on the same connection.
                mySqldr.Close()
                mySql = "Select * From Arcardhead  Where Contractno=" & paramMark & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@SeekCode", SeekCode)

                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()

                If mySqldr.HasRows = True Then
                    Me.TxtContractno.Text = mySqldr("Contractno")
                    Me.TxtIDCard.Text = mySqldr("IDCard")
                    Me.TxtArtitle.Text = mySqldr("Artitle")
                    Me.TxtArname.Text = mySqldr("Arname")
                    Me.TxtPayround.Value = mySqldr("Payround")
                    mySqldr.Close()

                    ' Arhistory is matched on the ID card just loaded into TxtIDCard, not on the
                    ' contract number. If no history row exists, the address and phone boxes keep
                    ' their previous contents.
                    mySql = "Select * From Arhistory  Where IDcard=" & paramMark & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@SeekCode", Me.TxtIDCard.Text)

                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()

                    If mySqldr.HasRows = True Then
                        Me.TxtAraddr1.Text = mySqldr("Araddr1")
                        Me.TxtAraddr2.Text = mySqldr("Araddr2")
                        Me.TxtArtel.Text = mySqldr("Artel")
                    End If
                    mySqldr.Close()
                    ' SetTemp runs only in this fallback path, and only when an Arcardhead row was
                    ' found.
                    SetTemp()
                End If

                ' Closing an already closed data reader has no effect, so this close and the later
                ' one are harmless in every path.
                mySqldr.Close()
            End If

            mChkLoop = True
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' Any failure shows the error text and releases the connection. mChkLoop stays False,
            ' and the fields filled before the error remain on the form.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
End Class
