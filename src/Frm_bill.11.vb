' Loads one saved bill by reference number into this form for editing. It uses the shared
' database-type setting to pick the OLE DB, SQL Server or MySQL provider. ShowBill reads the bill
' header into the input controls, then gets the tax calculation type from one of two contract
' tables chosen by card type, and then fills the detail and payment grids. Every query shares the
' same open connection and the shared command, reader and adapter fields, so each reader has to be
' closed before the next command runs on that connection.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    Private Sub ShowBill(ByVal SeekCode As String)
        ' A value of 0 selects OLE DB, 1 selects SqlClient and 2 selects MySQL; any other value
        ' leaves myConn and myCmd as they already were.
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
        Try
            With myConn
                ' ConnectionString can only be assigned while the connection is closed, so an open
                ' connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mySql As String = ""
            Dim myParam As String = "@p0"
            ' OLE DB binds parameters by position through "?", so the name "@p0" added below is
            ' ignored there; SqlClient and MySQL bind by that name.
            If myDatabasetype = 0 Then myParam = "?"
            With myCmd
                mySql = "Select * From Billhead  Where RefNo=" & myParam & " "
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@p0", SeekCode)
                mySqldr = .ExecuteReader()
            End With
            ' Only the first matching row is read. If no bill matches, every control keeps its
            ' current contents and the mode text is not changed.
            mySqldr.Read()
            Dim k As Integer
            k = 0
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtRefNo.Text = mySqldr.Item("RefNo")
                TxtDays.DateTime = mySqldr.Item("Days")
                ' A stored card type of "1" maps to index 0, and any other value maps to index 1;
                ' that index later decides which contract table is queried.
                If mySqldr.Item("Cardtype") = "1" Then
                    ComboCardtype.SelectedIndex = 0
                Else
                    ComboCardtype.SelectedIndex = 1
                End If
                TxtContractno.Text = mySqldr.Item("Contractno")
                TxtIDCard.Text = mySqldr.Item("IDCard")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtAraddr1.Text = mySqldr.Item("Araddr1")
                TxtAraddr2.Text = mySqldr.Item("Araddr2")
                TxtArtel.Text = mySqldr.Item("Artel")
                TxtTaxrate.Value = mySqldr.Item("Taxrate")
                ComboArtype.Text = mySqldr.Item("Artype")
                TxtDocno.Text = mySqldr.Item("Docno")
                TxtTotalpay.Value = mySqldr.Item("Totalpay")
                TxtTotalreduce.Value = mySqldr.Item("Totalreduce")
                TxtReduceclose.Value = mySqldr.Item("Reduceclose")
                TxtTotalamount.Value = mySqldr.Item("Totalamount")
                TxtTotaltrade.Value = mySqldr.Item("Totaltrade")
                TxtTotaltax.Value = mySqldr.Item("Totaltax")
                TxtTotalall.Value = mySqldr.Item("Totalall")
                TxtDepositmoney.Value = mySqldr.Item("Depositmoney")
                TxtRealpay.Value = mySqldr.Item("Realpay")
                TxtUsercode.Text = mySqldr.Item("Usercode")
                TxtUsername.Text = mySqldr.Item("Username")
                TxtComments.Text = mySqldr.Item("Comments")
                ' Taxtype is stored from 1 upward while the combo index starts at 0, so a stored 2
                ' becomes index 1. The index is applied only after both grids have loaded.
                k = mySqldr.Item("Taxtype") - 1
                ' The document number and AR type stay locked while an existing bill is shown.
                TxtDocno.Enabled = False
                ComboArtype.Enabled = False
                ' The reader is closed here because myCmd and myConn are reused for the contract
                ' query.
                mySqldr.Close()
                ' Both contract tables are searched by Contractno. If neither has a match,
                ' TxtTaxcalctype keeps its previous text.
                If ComboCardtype.SelectedIndex = 0 Then
                    mySql = "Select * From Arcardhead  Where Contractno=" & myParam & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@p0", TxtContractno.Text)
                        mySqldr = .ExecuteReader()
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtTaxcalctype.Text = mySqldr.Item("Taxcalctype")
                    End If
                    mySqldr.Close()
                Else
                    mySql = "Select * From Arcredithead  Where Contractno=" & myParam & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@p0", TxtContractno.Text)
                        mySqldr = .ExecuteReader()
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtTaxcalctype.Text = mySqldr.Item("Taxcalctype")
                    End If
                    mySqldr.Close()
                End If

                ' Each grid gets its own adapter for the current provider. The adapter runs its
                ' query on the connection that is already open and fills a fresh DataSet table
                ' that is then bound to the grid.
                mySql = "Select * From Billdetail  Where RefNo=" & myParam & " "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@p0", SeekCode)
                Dim myDs As New DataSet
                myAdapter.Fill(myDs, "Billdetail")
                GridControlDetail.DataSource = myDs.Tables("Billdetail")


                ' Payment rows are shown sorted by Itempay.
                mySql = "Select * From Billpay  Where RefNo=" & myParam & " " & _
                " Order by  Itempay "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@p0", SeekCode)
                myDs = New DataSet
                myAdapter.Fill(myDs, "Billpay")
                GridControlPay.DataSource = myDs.Tables("Billpay")


                ComboTaxtype.SelectedIndex = k
            End If
            ' This runs whether or not a bill was found. When nothing matched, this is where the
            ' reader from the header query gets closed.
            mChkLoop = True
            mySqldr.Close()
            myConn.Close()

        Catch myex As Exception
            ' Any failure in opening, querying or filling is shown after the shared mErrorMsg
            ' prefix, and then the connection is closed.
            MessageBox.Show(mErrorMsg & myex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

End Class
