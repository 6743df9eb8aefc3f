' Loads a deposit contract into the form by its contract number and wires the print toolbar
' buttons. ShowArcredit opens a connection of the kind chosen by myDatabasetype, then looks for an
' existing deposit. If one exists, it fills the header fields and both grids from the deposit
' tables. Otherwise it prefills the header from the credit contract and the customer's history
' row, then calls SetTemp. The shared fields myConn, myCmd, myAdapter and mySqldr are reused by
' each query, so each reader is closed before the next command runs, and mChkLoop ends True only
' when the load finishes without an exception.
Imports System
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Math
Imports Microsoft.VisualBasic
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo


Partial Public Class Frm_deposit
    Inherits System.Windows.Forms.Form

#Region "Procedure"
    ''' <summary>
    ''' SeekCode is the contract number; an empty string returns at once, leaving the form unchanged
    ''' and mChkLoop False.
    ''' </summary>
    Private Sub ShowArcredit(ByVal SeekCode As String)
        ' 0 selects OLE DB, 1 the SQL Server client and 2 MySQL, so every later command and
        ' adapter must match the same provider.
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
        Dim mDataSet As DataSet
        Dim mySql As String = ""
        Dim mTotalremain As Decimal
        ' OLE DB binds parameters by position and needs a "?" placeholder, so the name "@p" added
        ' below only matters to the SQL Server and MySQL commands.
        Dim mParam As String = If(myDatabasetype = 0, "?", "@p")
        ' Reset here so a caller can tell afterwards whether this load reached its end.
        mChkLoop = False
        Try

            If SeekCode.Length = 0 Then Exit Sub
            '--> Check Opencn
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            '--> Check Frm_arcredit
            mySql = "Select * From Deposithead  Where Contractno=" & mParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@p", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Finding a saved deposit switches the form caption to edit mode; the fallback
                ' branch leaves the caption as it is.
                Me.Text = SetMode(mFormtext, "Edit")
                TxtContractno.Text = mySqldr.Item("Contractno")
                TxtIDCard.Text = mySqldr.Item("IDCard")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtAraddr1.Text = mySqldr.Item("Araddr1")
                TxtAraddr2.Text = mySqldr.Item("Araddr2")
                TxtArtel.Text = mySqldr.Item("Artel")
                TxtPayround.Value = mySqldr.Item("Payround")

                ' The reader must be closed before the adapter runs another query on the same
                ' connection.
                mySqldr.Close()
                mySql = "Select * From Depositdetail  " & _
                        "Where Contractno=" & mParam & " Order by  Item"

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
                myAdapter.SelectCommand.Parameters.AddWithValue("@p", SeekCode)

                mDataSet = New DataSet()
                myAdapter.Fill(mDataSet, "Depositdetail")
                GridControlDetail.DataSource = mDataSet.Tables("Depositdetail")
                ' The total summary is recalculated so Depositremain holds the sum of the freshly
                ' bound detail rows before its value is read.
                GridViewDetail.UpdateTotalSummary()
                ' Rounding away from zero turns a remaining total of 12.345 into 12.35, where
                ' default banker's rounding would give 12.34.
                mTotalremain = Math.Round(Depositremain.SummaryItem.SummaryValue, 2, MidpointRounding.AwayFromZero)
                TxtTotalremain.Value = mTotalremain

                ' Reference rows for the same contract go to the second grid, again in Item order.
                mySql = "Select * From Depositref  " & _
                        "Where Contractno=" & mParam & " Order by  Item"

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
                myAdapter.SelectCommand.Parameters.AddWithValue("@p", SeekCode)

                mDataSet = New DataSet()
                myAdapter.Fill(mDataSet, "Depositref")
                GridControlRef.DataSource = mDataSet.Tables("Depositref")
            Else
                ' No deposit exists yet for this contract, so the header is seeded from the credit
                ' contract instead.
                mySqldr.Close()
                mySql = "Select * From Arcredithead  Where Contractno=" & mParam & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@p", SeekCode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtContractno.Text = mySqldr.Item("Contractno")
                    TxtIDCard.Text = mySqldr.Item("IDCard")
                    TxtArtitle.Text = mySqldr.Item("Artitle")
                    TxtArname.Text = mySqldr.Item("Arname")
                    ' For a new deposit the instalment comes from the contract's Monthpayment
                    ' column, while a saved deposit uses its own Payround.
                    TxtPayround.Value = mySqldr.Item("Monthpayment")

                    mySqldr.Close()
                    ' Address and phone are looked up by the ID card number just copied into
                    ' TxtIDCard, not by the contract number.
                    mySql = "Select * From Arhistory  " & _
                        "Where IDcard=" & mParam & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@p", TxtIDCard.Text)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtAraddr1.Text = mySqldr.Item("Araddr1")
                        ' ToString turns a database null into an empty string for these two
                        ' columns, while Araddr1 is assigned directly.
                        TxtAraddr2.Text = mySqldr.Item("Araddr2").ToString()
                        TxtArtel.Text = mySqldr.Item("Artel").ToString()
                    End If
                    mySqldr.Close()
                    ' Reached only when a credit contract row was found.
                    SetTemp()
                End If
                mySqldr.Close()
            End If
            mChkLoop = True
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            ' Any exception shows the message and closes the connection, and mChkLoop stays False.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#End Region

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        ' Both toolbar buttons share PrintData and differ only in the mode letter passed, "P" here
        ' and "D" for design.
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
End Class
