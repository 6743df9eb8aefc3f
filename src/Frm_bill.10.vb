' Builds the next bill document number and manages the payment grid and bill lookup on the bill
' form. RunDoc opens a connection for the configured database type, reads the counters in Docno,
' and fills TxtDocno with the prefix plus the incremented counter. The payment buttons add a
' default row or renumber all rows in order. Both lookup paths, the search dialog and leaving the
' reference box, load a bill through ShowBill only when the reference text is non-blank.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports Stimulsoft.Report

Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    Private Sub RunDoc()
        ' Types 0, 1 and 2 map to OleDb, SQL Server and MySQL, and each pairs a matching
        ' connection and command.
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

        Dim mySql$ = ""
        Dim mdr_oledb As OleDbDataReader
        Dim mdr_sql As SqlDataReader
        Dim mdr_mysql As MySqlDataReader

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn : myConn.Open()

            ' When numbering is turned off, the connection is closed and TxtDocno is left
            ' unchanged.
            If myRunDoc = "N" Then myConn.Close() : Exit Sub

            mySql$ = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                'เช็คบิลขายลูกค้าเป็นเงินสด ใบสำคัญรับ
                If Mid(ComboArtype.Text, 1, 1) = "N" Then
                    TxtDocno.Text = mySqldr.Item("Billtempdocref") & RunDigit(mySqldr.Item("Billtempdocrun") + 1)
                Else
                    TxtDocno.Text = mySqldr.Item("Billrecvdocref") & RunDigit(mySqldr.Item("Billrecvdocrun") + 1)
                End If

            End If

            'autorun complete close conn
            mySqldr.Close() : myConn.Close()

        Catch ex As Exception
            ' Any failure, including a missing column, shows the error and closes the connection,
            ' so no document number is written.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnAddPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddPay.Click
        ' The flag stays cleared while the new row's default values are being filled in.
        mChkLoop = False
        GridViewPay.AddNewRow()
        GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Itempay"), GridViewPay.RowCount)
        GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Payby"), "1")
        GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paypart"), "")
        GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Accnumber"), "")
        GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Accdays"), CStr(Date.Now.Date))
        GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paybymoney"), 0.00)
        ' Starting a second new row ends editing of the first, and deleting that second, focused
        ' row leaves only the filled-in row.
        GridViewPay.AddNewRow()
        GridViewPay.DeleteRow(GridViewPay.FocusedRowHandle)
        mChkLoop = True
    End Sub

    Private Sub BtnAdjitemPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjitemPay.Click
        GridViewPay.MoveFirst()
        ' Rows are renumbered 1 to RowCount in their current display order.
        For i As Integer = 1 To GridViewPay.RowCount
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Itempay"), i)
            GridViewPay.MoveNext()
        Next
        GridViewPay.MoveFirst()
    End Sub

    Private Sub BtnSeekDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekDoc.Click
        Dim sdf As New Frm_seekbill
        sdf.Location = New Point(129, 101)
        sdf.ShowDialog(Me)
        ' The dialog reports its selected bill through myFormParameterStrA, which is read only
        ' after the modal window closes.
        If Len(Trim(myFormParameterStrA)) > 0 Then
            ShowBill(myFormParameterStrA)
        End If
        TxtRefNo.Focus()
    End Sub

    Private Sub TxtRefNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRefNo.Leave
        If Len(Trim(TxtRefNo.Text)) > 0 Then
            ShowBill(TxtRefNo.Text)
        End If
    End Sub
End Class
