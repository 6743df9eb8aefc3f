' Prepares the car form's picture and accessory grids and routes the save command. SetTemp opens a
' connection for the provider chosen by myDatabasetype, and binds each grid to a query on a
' placeholder machine number so the grid takes that table's columns. It then appends 8 blank
' picture rows and 24 blank accessory rows. The toolbar save button calls SaveData, which chooses
' between adding and editing from the form's caption.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns

Partial Public Class Frm_car
    Inherits System.Windows.Forms.Form

    Private Sub SetTemp()
        ' mChkLoop stays False while rows are added and is set back to True in Finally, so it is
        ' restored even when loading fails.
        mChkLoop = False

        ' 0 selects OLE DB, 1 SQL Server and 2 MySQL; the adapter choices below use the same
        ' mapping, so connection and command types match.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim mStrSql As String = ""
        Try

            With myConn
                ' Closing first lets ConnectionString be reassigned, which an open connection does
                ' not allow.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'Carpicture
            mStrSql = "Select * From Carpicture Where Car_machineno='XXXXBLANKXXX' "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mStrSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mStrSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mStrSql, myConn)
            End Select
            Dim myDt As DataSet = New DataSet
            myAdapter.Fill(myDt, "Carpicture")
            ' Binding the filled table gives the grid the Picturedes and Picturepath columns that
            ' the loop looks up by name.
            GridControl.DataSource = myDt.Tables("Carpicture")

            For i = 1 To 8
                ' AddNewRow focuses the new row, so the following SetFocusedRowCellValue calls
                ' fill that row; the loop leaves 8 rows with empty description and path.
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Picturedes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Picturepath"), "")
            Next
            GridView.MoveFirst()

            'Caraccs
            mStrSql = "Select * From Caraccs Where Car_machineno='XXXXBLANKXXX' "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mStrSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mStrSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mStrSql, myConn)
            End Select
            myDt = New DataSet
            myAdapter.Fill(myDt, "Caraccs")
            GridControlCaraccs.DataSource = myDt.Tables("Caraccs")


            For i = 1 To 24
                GridViewCaraccs.AddNewRow()
                GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accscode"), "")
                GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accsdes"), "")
                GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("AccsSN"), "")
                GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accscount"), "")
                ' Numeric columns start at 0.0 rather than an empty string.
                GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accsquan"), 0.0)
                GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accsprice"), 0.0)
                GridViewCaraccs.SetFocusedRowCellValue(GridViewCaraccs.Columns("Accsamount"), 0.0)
            Next
            GridViewCaraccs.MoveFirst()

            myConn.Close()


        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        ' Saving is skipped only when neither adding nor editing is permitted.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        ' Only an "A" result from ChkMode adds; any other mode goes to EditData.
        If ChkMode(Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If
    End Sub

End Class
