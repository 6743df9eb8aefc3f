' Generates tax bill documents for a chosen date by running CalcPaynow once per eligible contract.
' It reads from the shared connection, command and reader fields that the form's other parts also
' use, rebuilding the connection and command for the configured database type on each call. If
' bills already exist for the date, it warns the user, sets mChkLoop and stops. Otherwise it takes
' the document prefix and last running number from Docno, numbers Arcardhead contracts first and
' Arcredithead contracts after, and advances ProgressBar through each list.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports Stimulsoft.Report
Imports System.Data.Common
Partial Public Class Frm_billtaxcalc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills dsDetail with the Billtaxdetail layout and issues consecutive document numbers across
    ''' both contract tables, so callers should check mChkLoop afterwards to see whether the run was
    ''' refused.
    ''' </summary>
    Private Sub CalcItemmoney()
        ' Values 0, 1 and 2 pick OleDb, SQL Server or MySQL, and each later adapter block casts
        ' myConn to the same provider.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim ds As DataSet
        Dim tmpAgyear, tmpSql As String
        Dim rpCount, i, rp As Integer

        tmpSql = ""
        ' Cleared up front so a True value means only that this call found existing bills.
        mChkLoop = False

        With myConn
            ' ADO.NET throws if ConnectionString is changed on an open connection, so any
            ' connection left open is closed first.
            If .State = ConnectionState.Open Then
                .Close()
            End If
            .ConnectionString = myStrConn
            .Open()
        End With

        ' The date from TxtDays is formatted into the SQL text by SeekDate.
        tmpSql = "Select * From View_billtax Where Days=" & SeekDate(TxtDays.DateTime) & " "
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = tmpSql
            .Connection = myConn
            mySqldr = .ExecuteReader
        End With
        mySqldr.Read()
        ' HasRows reports whether the query returned any row, so one existing bill for the day is
        ' enough to refuse the run.
        If mySqldr.HasRows = True Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mySqldr.Close()
            myConn.Close()
            ' The reader and connection are closed before the early exit because the flag tells
            ' the caller that nothing was generated.
            mChkLoop = True
            Exit Sub
        End If
        mySqldr.Close()

        tmpAgyear = ""
        Dim RunNo As String = ""
        Dim Runnum As Integer = 0

        tmpSql = "Select * From Docno"
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = tmpSql
            .Connection = myConn
            mySqldr = .ExecuteReader
        End With
        mySqldr.Read()
        ' If Docno has no row, Runnum stays 0 and the first number issued comes from RunDigit(1).
        If mySqldr.HasRows = True Then
            tmpAgyear = mySqldr.Item("Billtaxdocref")
            Runnum = mySqldr.Item("Billtaxdocrun")
        End If
        mySqldr.Close()

        SetTempHead()

        'Item
        tmpSql = "Select Billtaxdetail.*,Docno As Contractno From Billtaxdetail  Where Docno='XXXBlankXXX' "
        Select Case myDatabasetype
            Case 0
                'Access
                myAdapter = New OleDb.OleDbDataAdapter
                myAdapter.SelectCommand = New OleDb.OleDbCommand(tmpSql, CType(myConn, OleDb.OleDbConnection))

            Case 1
                'MSSQL
                myAdapter = New SqlClient.SqlDataAdapter
                myAdapter.SelectCommand = New SqlClient.SqlCommand(tmpSql, CType(myConn, SqlClient.SqlConnection))

            Case 2
                'MySQL
                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(tmpSql, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))

        End Select
        dsDetail = New DataSet
        ' The Docno filter fixes the columns, with Docno aliased as Contractno, and keeps only
        ' rows matching that literal.
        myAdapter.Fill(dsDetail, "Billtaxdetail")

        rpCount = 0
        ' Only Artype 'Y' contracts whose Cardstatus is not 2, 3, 5 or 7 get a bill.
        tmpSql = "Select * From Arcardhead Where Artype='Y' "
        tmpSql += " And (Cardstatus<>'2' And Cardstatus<>'3' And Cardstatus<>'5' And Cardstatus<>'7') "
        Select Case myDatabasetype
            Case 0
                'Access
                myAdapter = New OleDb.OleDbDataAdapter
                myAdapter.SelectCommand = New OleDb.OleDbCommand(tmpSql, CType(myConn, OleDb.OleDbConnection))

            Case 1
                'MSSQL
                myAdapter = New SqlClient.SqlDataAdapter
                myAdapter.SelectCommand = New SqlClient.SqlCommand(tmpSql, CType(myConn, SqlClient.SqlConnection))

            Case 2
                'MySQL
                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(tmpSql, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))

        End Select
        ds = New DataSet
        myAdapter.Fill(ds, "Arcardhead")

        ProgressBar.Maximum = ds.Tables("Arcardhead").Rows.Count
        ProgressBar.Minimum = 0
        ' Each contract takes the next number, so with Billtaxdocrun 10 and three rows, CalcPaynow
        ' receives the prefix joined to RunDigit(11), RunDigit(12) and RunDigit(13), with type
        ' "1".
        For rp = 0 To ds.Tables("Arcardhead").Rows.Count - 1
            Runnum = Runnum + 1
            RunNo = tmpAgyear & RunDigit(Runnum)
            'DocBillTax
            CalcPaynow(ds.Tables("Arcardhead").Rows(rp).Item("Contractno"), "1", RunNo)
            rpCount = rpCount + 1
            ProgressBar.Value = rpCount
        Next
        ProgressBar.Value = ProgressBar.Maximum

        'Contract Credit
        tmpSql = "Select * From Arcredithead Where Artype='Y' "
        tmpSql += " And (Cardstatus<>'2' And Cardstatus<>'3' And Cardstatus<>'5' And Cardstatus<>'7') "
        Select Case myDatabasetype
            Case 0
                'Access
                myAdapter = New OleDb.OleDbDataAdapter
                myAdapter.SelectCommand = New OleDb.OleDbCommand(tmpSql, CType(myConn, OleDb.OleDbConnection))

            Case 1
                'MSSQL
                myAdapter = New SqlClient.SqlDataAdapter
                myAdapter.SelectCommand = New SqlClient.SqlCommand(tmpSql, CType(myConn, SqlClient.SqlConnection))

            Case 2
                'MySQL
                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(tmpSql, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))

        End Select
        ds = New DataSet
        myAdapter.Fill(ds, "Arcredithead")


        ' The bar is rescaled and rpCount reset, so the credit pass shows its own progress from
        ' zero.
        ProgressBar.Maximum = ds.Tables("Arcredithead").Rows.Count
        ProgressBar.Minimum = 0

        rpCount = 0

        ' Runnum carries on from the card loop, so credit contracts follow directly after the card
        ' numbers and get type "2".
        For i = 0 To ds.Tables("Arcredithead").Rows.Count - 1
            Runnum = Runnum + 1
            RunNo = tmpAgyear & RunDigit(Runnum)
            'DocBillTax
            CalcPaynow(ds.Tables("Arcredithead").Rows(i).Item("Contractno"), "2", RunNo)
            rpCount = rpCount + 1
            ProgressBar.Value = rpCount
        Next
        ProgressBar.Value = ProgressBar.Maximum
    End Sub
End Class
