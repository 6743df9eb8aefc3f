' Compute contract amounts from installment views by sending parameterised SQL through the
' module-level command myCmd and reader mySqldr. Each function picks an OleDb, SQL Server or MySQL
' command class from myDatabasetype, opens the passed connection if it is closed, and reuses the
' same command object for every query it runs. Readers are closed after each query, so the next
' query can reuse the connection. Any failure shows a Thai message box and returns 0, so callers
' cannot tell an error from a true zero.
Option Strict Off
Option Explicit On

Imports DevComponents.DotNetBar
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Imports Stimulsoft.Base.Drawing
Imports Stimulsoft.Report.Dictionary
Imports Stimulsoft.Report.Components
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports System.Drawing.Printing
Imports System.Math
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Windows.Forms


Partial Module myModule
    ''' <summary>
    ''' Sums the Paymoney column of View_arcard for one contract, counting only rows with Dateline
    ''' on or before Chkdate. The date goes into the SQL text through SeekDate, while the contract
    ''' number is bound as a parameter.
    ''' </summary>
    Public Function CalcPaymoney(ByVal myConnChk As Object, ByVal ChkContractNo As String, ByVal Chkdate As Date, ByVal Chkstatus As String) As Decimal
        'เพื่อคำนวณหาค่างวดคงเหลือ Field Paymoney View_arcard
        '<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        Try

            Dim Sql As String, Paymoneys As Decimal, ContractParam As String
            ' A blank or whitespace-only contract number returns 0 before any connection or
            ' command is touched.
            If Trim(ChkContractNo).Length = 0 Then Return 0
            ' These three separate Ifs leave myCmd unchanged for any other myDatabasetype value.
            If myDatabasetype = 0 Then myCmd = New OleDbCommand
            If myDatabasetype = 1 Then myCmd = New SqlCommand
            If myDatabasetype = 2 Then myCmd = New MySqlCommand
            Paymoneys = 0
            With myConnChk
                If .State = ConnectionState.Closed Then .Open()
            End With

            ' OleDb binds parameters by position through "?", so the "@ContractNo" name used with
            ' AddWithValue only matters for the SqlClient and MySQL providers.
            If myDatabasetype = 0 Then ContractParam = "?" Else ContractParam = "@ContractNo"

            ' Status "N" sums only rows marked N; any other status sums rows with no Refdoctax,
            ' whether that column is empty or NULL.
            If Chkstatus = "N" Then
                'ยกเลิก
                Sql = "Select Sum(Paymoney) As Paymoneys From View_arcard   " & _
                      "Where ContractNo = " & ContractParam & " "
                Sql = Sql & " And  Dateline <=  " & SeekDate(Chkdate) & " And Status='N' "
            Else
                'ปกติ
                Sql = "Select Sum(Paymoney) As Paymoneys From View_arcard   " & _
                    "Where ContractNo = " & ContractParam & " "
                Sql = Sql & " And  Dateline <=  " & SeekDate(Chkdate) & " And  (Refdoctax ='' or  Refdoctax IS NULL) "
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConnChk
                .Parameters.Clear()
                .Parameters.AddWithValue("@ContractNo", ChkContractNo)
                mySqldr = .ExecuteReader
            End With

            ' Sum always yields one row, but it is NULL when no rows match, so the DBNull check is
            ' what turns "no installments" into 0.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                If Not IsDBNull(mySqldr.Item("Paymoneys")) Then
                    Paymoneys = mySqldr.Item("Paymoneys")
                Else
                    Paymoneys = 0
                End If
            End If
            mySqldr.Close()

            Return Paymoneys

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & (ex.Message), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Finds the first open installment of a contract and returns the discount on its remaining
    ''' interest and insurance premium. The view read is View_arcard when ChkFrm is empty and
    ''' View_arcredit otherwise.
    ''' </summary>
    Public Function CalcReduceclose(ByVal myConnChk As Object, ByVal ChkContractNo As String, ByVal ChkFrm As String) As Decimal
        'เพื่อหาดอกเบี้ยลด หรือ เบี้ยประกันลด ค่างวดเหลือ ต่อแบบ View_arcard View_arcredit 
        '<><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
        Try

            Dim Sql As String, InterrateReduce As Decimal, VatReduce As Decimal, Item As Decimal, InterresRemain As Decimal
            Dim TaxRemain As Decimal, Interrate As Decimal, Vat As Decimal, ContractParam As String
            If Trim(ChkContractNo).Length = 0 Then Return 0
            If myDatabasetype = 0 Then myCmd = New OleDbCommand
            If myDatabasetype = 1 Then myCmd = New SqlCommand
            If myDatabasetype = 2 Then myCmd = New MySqlCommand
            Item = 0

            InterrateReduce = 0
            VatReduce = 0
            InterresRemain = 0
            TaxRemain = 0
            Interrate = 0
            Vat = 0

            With myConnChk
                If .State = ConnectionState.Closed Then .Open()
            End With

            If myDatabasetype = 0 Then ContractParam = "?" Else ContractParam = "@ContractNo"

            If ChkFrm = "" Then
                Sql = "Select * From View_arcard Where ContractNo = " & ContractParam & " And Status = 'N' Order By Item"

            Else
                Sql = "Select * From View_arcredit Where ContractNo = " & ContractParam & " And Status = 'N' Order By Item"
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConnChk
                .Parameters.Clear()
                .Parameters.AddWithValue("@ContractNo", ChkContractNo)
                mySqldr = .ExecuteReader
            End With

            ' Only the first row is read, so Item is the lowest Item among the Status 'N' rows. If
            ' no rows match, Item stays 0 and the Reduce lookup below runs with Item=0.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Item = mySqldr.Item("Item")
            End If

            mySqldr.Close()

            ' Reduce holds the discount percentages keyed by installment number. A missing row
            ' leaves both rates at 0, which makes the result 0.
            Sql = "Select * From Reduce Where Item=" & Item & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConnChk
                .Parameters.Clear()
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                If IsDBNull(mySqldr.Item("Interres")) Then
                    Interrate = 0
                Else
                    Interrate = mySqldr.Item("Interres")
                End If
                If IsDBNull(mySqldr.Item("Vat")) Then
                    Vat = 0
                Else
                    Vat = mySqldr.Item("Vat")
                End If

            End If
            mySqldr.Close()
            ' The two views name the remaining-amount columns differently
            ' (Interres_remain/Tax_remain versus Interresremain/Taxremain), which is why each view
            ' has its own branch.
            If ChkFrm = "" Then
                Sql = "Select * From View_arcard Where ContractNo = " & ContractParam & " And Item=" & Item & " "


                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Connection = myConnChk
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@ContractNo", ChkContractNo)
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' These values are not checked for DBNull. A NULL makes the Decimal assignment
                    ' throw, so the catch returns 0.
                    InterresRemain = mySqldr.Item("Interres_remain")
                    TaxRemain = mySqldr.Item("Tax_remain")
                End If
                mySqldr.Close()
            Else
                Sql = "Select * From View_arcredit Where ContractNo = " & ContractParam & " And Item=" & Item & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Connection = myConnChk
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@ContractNo", ChkContractNo)
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    InterresRemain = mySqldr.Item("Interresremain")
                    TaxRemain = mySqldr.Item("Taxremain")
                End If
                mySqldr.Close()
            End If

            'ลดดอกเบี้ย
            InterrateReduce = Math.Round((InterresRemain * Interrate) / 100, 2)

            'ลดเบี้ยประกัน
            VatReduce = Math.Round((TaxRemain * Vat) / 100, 2)

            ' Each part is rounded to 2 places before adding. For example, InterresRemain 12000 at
            ' Interrate 50 gives 6000.00, and TaxRemain 840 at Vat 50 gives 420.00, for a return
            ' of 6420.00.
            Return InterrateReduce + VatReduce

        Catch ex As Exception
            ' Closing an open reader here keeps the shared mySqldr from blocking the next query on
            ' this connection.
            If mySqldr IsNot Nothing AndAlso Not mySqldr.IsClosed Then mySqldr.Close()
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & (ex.Message), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return 0
        End Try
    End Function


End Module
