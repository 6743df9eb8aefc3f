Imports DevComponents.DotNetBar
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing.Printing
Imports System.Drawing
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTab

Partial Public Class Frm_arcredit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the contract whose Contractno equals SeekCode into the form and its three grids. It
    ''' opens the shared connection itself and closes it on both the success and the error path.
    ''' </summary>
    Public Sub ShowArcredit(ByVal SeekCode As String)
        Dim mSearchsql As String = ""

        ' mChkLoop stays False until every query below has finished. If any step throws, it is
        ' still False when the method returns.
        mChkLoop = False

        Select Case myDatabasetype
            Case 0 ' AccessDatabase
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 ' MSSQLServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 ' MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Try
            With myConn
                ' If Connection is OPEN then Close.
                If .State = System.Data.ConnectionState.Open Then .Close()
                ' Set Connection String for Open Database
                .ConnectionString = myStrConn
                ' Start to Open ...
                .Open()
            End With
            ' Prepare SQLCommand for Select Data from Table 
            mSearchsql = "Select * From Arcredithead " & " Where Contractno=@Contractno "
            With myCmd
                .CommandType = System.Data.CommandType.Text
                .CommandText = mSearchsql
                .Connection = myConn
                .Parameters.AddWithValue("@Contractno", SeekCode)
                ' Start Execute Command in Database , by Type method is  ExecuteReader
                ' for retrieve data from database , the data return to mySqldr
                mySqldr = .ExecuteReader
            End With
            ' The command object will be release from memory 
            myCmd = Nothing
            ' The data obtained from execute command is not point to the first record
            '  that mean , the data will point to the word BOF
            ' You need to execute function READ for point the data to the first record
            '  that mean , the data will point to the first record , if no record in the 
            '  table , it will point EOF
            mySqldr.Read()
            ' Check if any record 
            If mySqldr.HasRows = True Then
                ' This block runs only when a header row exists. Otherwise the fields, the title
                ' and the three grids keep whatever they showed before.
                mChkcalc = "N"
                ' The title switches to Edit mode only when a contract was found.
                Me.Text = SetMode(mFormtext, "Edit")

                ' Text columns read a null as an empty string. The other columns are assigned
                ' without a DBNull check; a null in one of them throws, jumps to the Catch, and
                ' leaves the form only partly filled.
                TxtContractno.Text = mySqldr.Item("Contractno")
                TxtDays.DateTime = mySqldr.Item("Days")
                TxtIDCard.Text = mySqldr.Item("IDCard") & ""
                TxtArtitle.Text = mySqldr.Item("Artitle") & ""
                TxtArname.Text = mySqldr.Item("Arname") & ""
                ComboArtype.Text = mySqldr.Item("Artype") & ""
                ' Stored codes here are 1-based while SelectedIndex is 0-based, so code 1 selects
                ' the first item. A stored 0 gives index -1, which clears the selection.
                ComboCardstatus.SelectedIndex = mySqldr.Item("Cardstatus") - 1
                ComboStgroup.SelectedIndex = mySqldr.Item("Stgroup") - 1
                TxtRefproduct.Text = mySqldr.Item("Refproduct") & ""
                TxtQuan.Value = mySqldr.Item("Quan")
                TxtAmount.Value = mySqldr.Item("Amount")
                TxtPrice.Value = mySqldr.Item("Price")
                TxtDown.Value = mySqldr.Item("Down")
                TxtLoan.Value = mySqldr.Item("Loan")

                TxtInterestrate.Value = mySqldr.Item("Interestrate")
                TxtPayment.Value = mySqldr.Item("Payment")

                ComboTaxtype.SelectedIndex = mySqldr.Item("Taxtype") - 1
                TxtTaxrate.Value = mySqldr.Item("Taxrate")

                ComboTaxcalctype.SelectedIndex = mySqldr.Item("Taxcalctype") - 1
                TxtInteresting.Value = mySqldr.Item("Interesting")

                TxtVat.Value = mySqldr.Item("Vat")
                TxtTotalall.Value = mySqldr.Item("Totalall")
                TxtLowpayment.Value = mySqldr.Item("Lowpayment")
                TxtMonthpayment.Value = mySqldr.Item("Monthpayment")
                TxtPayday.Value = mySqldr.Item("Payday")
                TxtFirstpayday.DateTime = mySqldr.Item("Firstpayday")
                ComboPaytype.SelectedIndex = mySqldr.Item("Paytype") - 1
                TxtPaytypedes.Text = mySqldr.Item("Paytypedes") & ""

                TxtPersoncode.Text = mySqldr.Item("Personcode") & ""
                TxtPersonname.Text = mySqldr.Item("Personname") & ""
                TxtZonecode.Text = mySqldr.Item("Zonecode") & ""
                TxtZonedes.Text = mySqldr.Item("Zonedes") & ""
                TxtSalecode.Text = mySqldr.Item("Salecode") & ""
                TxtSaledes.Text = mySqldr.Item("Saledes") & ""
                TxtComments.Text = mySqldr.Item("Comments") & ""

                ' Finetype is used as the index with no offset, so a stored 0 selects the first
                ' item.
                ComboFinetype.SelectedIndex = mySqldr.Item("Finetype")
                TxtAssetcode.Text = mySqldr.Item("Assetcode") & ""
                TxtAssetdes.Text = mySqldr.Item("Assetdes") & ""

                ' Command for query data from table ARCREDIT (Detail)
                mySqldr.Close()
                ' The header reader was closed just above because the same connection cannot run
                ' the adapter queries while a data reader is still open on it.
                mSearchsql = "Select * From Arcreditdetail " & " Where Contractno=@Contractno " & "Order by  Item"

                Select Case myDatabasetype
                    Case 0 ' AccessDatabase
                        myAdapter = New OleDb.OleDbDataAdapter
                        With myAdapter
                            .SelectCommand = New OleDb.OleDbCommand(mSearchsql, myConn)
                        End With
                    Case 1 ' MSSQLServer
                        myAdapter = New SqlClient.SqlDataAdapter
                        With myAdapter
                            .SelectCommand = New SqlClient.SqlCommand(mSearchsql, myConn)
                        End With
                    Case 2 ' MySql
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        With myAdapter
                            .SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSearchsql, myConn)
                        End With
                End Select
                ' Each adapter command is bound to the same SeekCode, so all three grids show rows
                ' for the contract in the header only.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", SeekCode)
                ' Load data from dataAdapter object , to  dataSet object
                Dim mDs As New DataSet

                With myAdapter
                    .Fill(mDs, "Arcreditdetail")
                End With
                ' Each grid gets its own DataSet, so binding the next table does not replace the
                ' one already shown.
                GridControlCard.DataSource = mDs.Tables("Arcreditdetail")

                ' Command for query data from table ARCREDIT (Secure)
                mSearchsql = "Select * From Arcreditsecure " & " Where Contractno=@Contractno "

                Select Case myDatabasetype
                    Case 0 ' AccessDatabase
                        myAdapter = New OleDb.OleDbDataAdapter
                        With myAdapter
                            .SelectCommand = New OleDb.OleDbCommand(mSearchsql, myConn)
                        End With
                    Case 1 ' MSSQLServer
                        myAdapter = New SqlClient.SqlDataAdapter
                        With myAdapter
                            .SelectCommand = New SqlClient.SqlCommand(mSearchsql, myConn)
                        End With
                    Case 2 ' MySql
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        With myAdapter
                            .SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSearchsql, myConn)
                        End With
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", SeekCode)
                ' Load data from dataAdapter object , to  dataSet object
                mDs = New DataSet

                With myAdapter
                    .Fill(mDs, "Arcreditsecure")
                End With
                GridControlSecure.DataSource = mDs.Tables("Arcreditsecure")

                ' Command for query data from table ARCREDIT (Interest)
                mSearchsql = "Select * From Arcreditinterest " & " Where Contractno=@Contractno "

                Select Case myDatabasetype
                    Case 0 ' AccessDatabase
                        myAdapter = New OleDb.OleDbDataAdapter
                        With myAdapter
                            .SelectCommand = New OleDb.OleDbCommand(mSearchsql, myConn)
                        End With
                    Case 1 ' MSSQLServer
                        myAdapter = New SqlClient.SqlDataAdapter
                        With myAdapter
                            .SelectCommand = New SqlClient.SqlCommand(mSearchsql, myConn)
                        End With
                    Case 2 ' MySql
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        With myAdapter
                            .SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSearchsql, myConn)
                        End With
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", SeekCode)
                ' Load data from dataAdapter object , to  dataSet object
                mDs = New DataSet

                With myAdapter
                    .Fill(mDs, "Arcreditinterest")
                End With
                GridControlInterest.DataSource = mDs.Tables("Arcreditinterest")

            End If
            ' When no row was found, this is the only Close of the reader. When a row was found,
            ' the reader is already closed and closing it again has no effect.
            mySqldr.Close()
            mChkLoop = True

            ' The connection is closed here even though the grids stay bound, because Fill has
            ' already copied the rows into the DataSets.
            myConn.Close()

        Catch ex As Exception
            ' mErrorMsg is put in front of the exception text so the user sees both in one warning
            ' box.
            MessageBox.Show(mErrorMsg & ex.Message, _
                                        "Message", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub


End Class
