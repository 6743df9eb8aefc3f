Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_arcredit
    Inherits Form


#Region "Method"


    ''' <summary>
    ''' Builds the text for a single-quoted SQL literal. Nothing and DBNull give an empty string. On
    ''' MySQL each backslash is doubled first. Every single quote is then doubled for all database
    ''' types. For example, O'Neil becomes O''Neil, and on MySQL a\b becomes a\\b.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Dim vText As String = CStr(value)
        If myDatabasetype = DatabaseType.MySql Then vText = Replace(vText, "\", "\\")
        Return Replace(vText, "'", "''")
    End Function

    ''' <summary>
    ''' Saves changes to an existing contract. It first checks that the head row exists. Then,
    ''' inside one transaction, it frees the product the contract was linked to, rewrites the head
    ''' row, links the product now on the form, and replaces the Arcreditdetail, Arcreditsecure and
    ''' Arcreditinterest rows from the three grids. Finally it writes a log entry and commits.
    ''' </summary>
    Private Sub EditData()
        ' The edit stops silently when mCanedit is "N", before any message or connection.
        If mCanedit = "N" Then
            Exit Sub
        End If
        ' The contract number is the key in every WHERE clause and insert below, so a blank one
        ' stops the edit before connecting.
        If Trim(TxtContractno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Answering No leaves the database untouched, because nothing has been opened yet.
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Picks the provider-specific connection and command for the configured database. myConn
        ' and myCmd are shared fields that every statement below reuses. The logging step casts
        ' them back to these same provider types, so the branch chosen here must match the branch
        ' chosen there.
        Select Case myDatabasetype
            Case DatabaseType.AccessType
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.SQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim vSql As String = ""


        Try
            With myConn
                ' Closes any open connection first, because a connection string can only be
                ' assigned while the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'checkentry
            vSql = "Select * From  Arcredithead Where Contractno='" & SqlText(TxtContractno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = vSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' HasRows tells whether the query returned any row. With no head row, the user gets
            ' the not-found message and the method exits before any transaction starts. The
            ' Finally block below still runs on that exit.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before the transaction starts and before the next command
            ' runs on the same connection.
            mySqldr.Close()
            ' Every later command is attached to myTr. A failure anywhere after this point can
            ' therefore be undone by the rollback in the Catch block.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' A card status whose first character is "7" empties the product reference. As a
            ' result, the new-product step below is skipped and Refproduct is saved as empty.
            If Mid(ComboCardstatus.Text, 1, 1) = "7" Then
                TxtRefproduct.Text = ""
            End If
            Dim oQuan As Decimal
            Dim oStgroup As String
            Dim oRefproduct As String
            oQuan = 0
            oStgroup = ""
            oRefproduct = ""
            ' Reads the head row again inside the transaction to capture the quantity, stock group
            ' and product reference as stored before this edit. These values are needed to release
            ' the old product. A DBNull in Stgroup or Refproduct cannot be assigned to these
            ' String variables and ends in the Catch block.
            vSql = "Select * From Arcredithead Where Contractno='" & SqlText(TxtContractno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = vSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                oQuan = mySqldr.Item("Quan")
                oStgroup = mySqldr.Item("Stgroup")
                oRefproduct = mySqldr.Item("Refproduct")
            End If
            mySqldr.Close()
            'old product
            If Trim(oStgroup).Length > 0 Then
                If oStgroup = "1" Then  'Electronic
                    vSql = "Update Electronic Set Arcardtype = '',Electronic_stock = 'N',Refproduct='' "
                    vSql &= "Where Electronic_SN = '" & SqlText(oRefproduct) & "'"
                End If
                If oStgroup = "2" Then  'Car
                    vSql = "Update Car Set Arcardtype = '',Car_stock = 'N',Refproduct='' "
                    vSql &= "Where Car_machineno = '" & SqlText(oRefproduct) & "'"
                End If
                If oStgroup = "3" Then  'Property
                    vSql = "Update Property Set Arcardtype = '',Property_stock = 'N',Refproduct='' "
                    vSql &= "Where PropertyID = '" & SqlText(oRefproduct) & "'"
                End If
                If oStgroup = "4" Then  'Other
                    vSql = "Update Other Set Arcardtype = '',Other_stock = 'N',Refproduct='' "
                    vSql &= "Where OtherID = '" & SqlText(oRefproduct) & "'"
                End If
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = vSql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
            End If
            'History
            Dim vArtaxid As String = ""
            Dim vArbranchcode As String = ""
            ' Takes Artaxid and Arbranchcode from the Arhistory row for the ID card now on the
            ' form. If no row matches, both stay empty strings. ToString turns a DBNull column
            ' into an empty string.
            vSql = "Select * From Arhistory Where IDCard='" & SqlText(TxtIDCard.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = vSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                vArtaxid = mySqldr.Item("Artaxid").ToString()
                vArbranchcode = mySqldr.Item("Arbranchcode").ToString()
            End If
            mySqldr.Close()
            ''head
            vSql = "Update  Arcredithead Set "
            vSql &= "Days='" & CheckDate(TxtDays.DateTime) & "',"
            vSql &= "IDCard='" & SqlText(TxtIDCard.Text) & "',"
            vSql &= "Artitle='" & SqlText(TxtArtitle.Text) & "',"
            vSql &= "Arname='" & SqlText(TxtArname.Text) & "',"
            vSql &= "Artaxid='" & SqlText(vArtaxid) & "',"
            vSql &= "Arbranchcode='" & SqlText(vArbranchcode) & "',"
            vSql &= "Artype='" & Mid(ComboArtype.Text, 1, 1) & "',"
            vSql &= "Cardstatus='" & Mid(ComboCardstatus.Text, 1, 1) & "',"
            vSql &= "Stgroup='" & Mid(ComboStgroup.Text, 1, 1) & "',"
            vSql &= "Refproduct='" & SqlText(TxtRefproduct.Text) & "',"
            vSql &= "Quan=" & TxtQuan.Value & ","
            vSql &= "Amount=" & TxtAmount.Value & ","
            vSql &= "Price=" & TxtPrice.Value & ","
            vSql &= "Down=" & TxtDown.Value & ","
            vSql &= "Loan=" & TxtLoan.Value & ","
            vSql &= "Interestrate=" & TxtInterestrate.Value & ","
            vSql &= "Payment=" & TxtPayment.Value & ","
            vSql &= "Taxtype='" & Mid(ComboTaxtype.Text, 1, 1) & "',"
            vSql &= "Taxrate=" & TxtTaxrate.Value & ","
            vSql &= "Taxcalctype='" & Mid(ComboTaxcalctype.Text, 1, 1) & "',"
            vSql &= "Interesting=" & TxtInteresting.Value & ","
            vSql &= "Vat=" & TxtVat.Value & ","
            vSql &= "Totalall=" & TxtTotalall.Value & ","
            vSql &= "Lowpayment=" & TxtLowpayment.Value & ","
            vSql &= "Monthpayment=" & TxtMonthpayment.Value & ","
            vSql &= "Payday=" & TxtPayday.Value & ","
            vSql &= "Firstpayday='" & CheckDate(TxtFirstpayday.DateTime) & "',"
            vSql &= "Paytype='" & Mid(ComboPaytype.Text, 1, 1) & "',"
            vSql &= "Paytypedes='" & SqlText(TxtPaytypedes.Text) & "',"
            vSql &= "Personcode='" & SqlText(TxtPersoncode.Text) & "',"
            vSql &= "Personname='" & SqlText(TxtPersonname.Text) & "',"
            vSql &= "Zonecode='" & SqlText(TxtZonecode.Text) & "',"
            vSql &= "Zonedes='" & SqlText(TxtZonedes.Text) & "',"
            vSql &= "Salecode='" & SqlText(TxtSalecode.Text) & "',"
            vSql &= "Saledes='" & SqlText(TxtSaledes.Text) & "',"
            vSql &= "Comments='" & SqlText(TxtComments.Text) & "',"
            vSql &= "Finetype='" & Mid(ComboFinetype.Text, 1, 1) & "', "
            vSql &= "Assetcode='" & SqlText(TxtAssetcode.Text) & "', "
            vSql &= "Assetdes='" & SqlText(TxtAssetdes.Text) & "' "
            vSql &= " Where Contractno='" & SqlText(TxtContractno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = vSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            'new product
            If Trim(TxtRefproduct.Text).Length > 0 Then
                If Mid(ComboStgroup.Text, 1, 1) = "1" Then  'Electronic
                    vSql = "Update Electronic Set Arcardtype = '2',Electronic_stock = 'Y',Refproduct='" & SqlText(TxtContractno.Text) & "' "
                    vSql &= "Where Electronic_SN = '" & SqlText(TxtRefproduct.Text) & "'"
                End If
                If Mid(ComboStgroup.Text, 1, 1) = "2" Then  'Car
                    vSql = "Update Car Set Arcardtype = '2',Car_stock = 'Y',Refproduct='" & SqlText(TxtContractno.Text) & "' "
                    vSql &= "Where Car_machineno = '" & SqlText(TxtRefproduct.Text) & "'"
                End If
                If Mid(ComboStgroup.Text, 1, 1) = "3" Then  'Property
                    vSql = "Update Property Set Arcardtype = '2',Property_stock = 'Y',Refproduct='" & SqlText(TxtContractno.Text) & "' "
                    vSql &= "Where PropertyID = '" & SqlText(TxtRefproduct.Text) & "'"
                End If
                If Mid(ComboStgroup.Text, 1, 1) = "4" Then  'Other
                    vSql = "Update Other Set Arcardtype = '2',Other_stock = 'Y',Refproduct='" & SqlText(TxtContractno.Text) & "' "
                    vSql &= "Where OtherID = '" & SqlText(TxtRefproduct.Text) & "'"
                End If
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = vSql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
            End If
            'delete detail
            vSql = "Delete From Arcreditdetail "
            vSql &= "Where Contractno='" & SqlText(TxtContractno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = vSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            'detail
            GridViewCard.MoveFirst()

            For i As Integer = 0 To GridViewCard.RowCount - 1
                ' Grid rows with an empty Item are not written.
                If GridViewCard.GetFocusedRowCellValue("Item").ToString.Length <> 0 Then
                    ' When Daypay is DBNull, the insert leaves the Daypay column out entirely.
                    ' Otherwise the date is formatted through CheckDate like Dateline. The two
                    ' branches differ only in that column.
                    If IsDBNull(GridViewCard.GetFocusedRowCellValue("Daypay")) Then
                        vSql = "INSERT INTO Arcreditdetail ( Contractno, Item, Dateline, Dayinmonth, Totalday, RefNo, Refdoctax,  "
                        vSql &= " Loanpay, Interrespay, Tradepay, Taxpay, Paymoney, Finemoney, Loanremain,"
                        vSql &= " Interresremain,Taxremain, Allremain, Status,Interestitem ) Values ('" & SqlText(TxtContractno.Text) & "',"
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Item") & ","
                        vSql &= "'" & CheckDate(CDate(GridViewCard.GetFocusedRowCellValue("Dateline"))) & "',"
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Dayinmonth") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Totalday") & ","
                        vSql &= "'" & SqlText(GridViewCard.GetFocusedRowCellValue("RefNo")) & "',"
                        vSql &= "'" & SqlText(GridViewCard.GetFocusedRowCellValue("Refdoctax")) & "',"
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Loanpay") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Interrespay") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Tradepay") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Taxpay") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Paymoney") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Finemoney") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Loanremain") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Interresremain") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Taxremain") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Allremain") & ","
                        ' Only the first character of the grid Status text is stored, matching how
                        ' the head row stores its combo codes.
                        vSql &= "'" & Mid(GridViewCard.GetFocusedRowCellValue("Status"), 1, 1) & "',"
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Interestitem") & ")"
                    Else
                        vSql = "INSERT INTO Arcreditdetail ( Contractno, Item, Dateline, Dayinmonth, Daypay, Totalday, RefNo, Refdoctax, "
                        vSql &= " Loanpay, Interrespay, Tradepay, Taxpay, Paymoney, Finemoney, Loanremain, "
                        vSql &= " Interresremain,Taxremain, Allremain,Status,Interestitem ) Values ('" & SqlText(TxtContractno.Text) & "',"
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Item") & ","
                        vSql &= "'" & CheckDate(CDate(GridViewCard.GetFocusedRowCellValue("Dateline"))) & "',"
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Dayinmonth") & ","
                        vSql &= "'" & CheckDate(CDate(GridViewCard.GetFocusedRowCellValue("Daypay"))) & "',"
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Totalday") & ","
                        vSql &= "'" & SqlText(GridViewCard.GetFocusedRowCellValue("RefNo")) & "',"
                        vSql &= "'" & SqlText(GridViewCard.GetFocusedRowCellValue("Refdoctax")) & "',"
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Loanpay") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Interrespay") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Tradepay") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Taxpay") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Paymoney") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Finemoney") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Loanremain") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Interresremain") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Taxremain") & ","
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Allremain") & ","
                        vSql &= "'" & Mid(GridViewCard.GetFocusedRowCellValue("Status"), 1, 1) & "',"
                        vSql &= "" & GridViewCard.GetFocusedRowCellValue("Interestitem") & ")"
                    End If

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = vSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If

                GridViewCard.MoveNext()
            Next
            ' Puts the focus back on the first row so the grid is left where the walk began.
            GridViewCard.MoveFirst()
            'delete secure
            vSql = "Delete From Arcreditsecure "
            vSql &= "Where Contractno='" & SqlText(TxtContractno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = vSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            'secure
            GridViewSecure.MoveFirst()
            For i As Integer = 0 To GridViewSecure.RowCount - 1
                ' A SecuID of Nothing or DBNull becomes an empty string through SqlText, so such
                ' rows are skipped along with blank ones.
                If SqlText(GridViewSecure.GetFocusedRowCellValue("SecuID")) <> "" Then
                    vSql = "INSERT INTO Arcreditsecure ( Contractno, SecuID,Secutitle, Secuname, Relations)"
                    vSql &= " Values ('" & SqlText(TxtContractno.Text) & "',"
                    vSql &= "'" & SqlText(GridViewSecure.GetFocusedRowCellValue("SecuID")) & "',"
                    vSql &= "'" & SqlText(GridViewSecure.GetFocusedRowCellValue("Secutitle")) & "',"
                    vSql &= "'" & SqlText(GridViewSecure.GetFocusedRowCellValue("Secuname")) & "',"
                    vSql &= "'" & SqlText(GridViewSecure.GetFocusedRowCellValue("Relations")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = vSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewSecure.MoveNext()
            Next
            GridViewSecure.MoveFirst()
            'interest
            vSql = "Delete From Arcreditinterest "
            vSql &= "Where Contractno='" & SqlText(TxtContractno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = vSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            GridViewInterest.MoveFirst()
            For i As Integer = 0 To GridViewInterest.RowCount - 1
                ' Only rows with an Interest above zero are saved. Items is the grid position plus
                ' one, so skipped rows leave gaps. For example, if only rows 1 and 3 are positive,
                ' they are stored with Items 1 and 3.
                If GridViewInterest.GetFocusedRowCellValue("Interest") > 0 Then
                    vSql = "INSERT INTO Arcreditinterest ( Contractno, Items,Interest, Itemstart)"
                    vSql &= " Values ( '" & SqlText(TxtContractno.Text) & "',"
                    vSql &= "" & i + 1 & ","
                    vSql &= "" & GridViewInterest.GetFocusedRowCellValue("Interest") & ","
                    vSql &= "" & GridViewInterest.GetFocusedRowCellValue("Itemstart") & ") "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = vSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewInterest.MoveNext()
            Next
            GridViewInterest.MoveFirst()

            ' Writes the audit entry with action "E" through the provider-specific routine. It
            ' uses the same connection, command and transaction, so the log entry commits or rolls
            ' back together with the edit.
            Select Case myDatabasetype
                Case DatabaseType.AccessType
                    SaveLogAccess(Me.Text, Me.Name, TxtContractno.Text, "E", "", CType(myConn, OleDbConnection), CType(myCmd, OleDbCommand), CType(myTr, OleDbTransaction))
                Case DatabaseType.SQL
                    SaveLogSQLServer(Me.Text, Me.Name, TxtContractno.Text, "E", "", CType(myConn, SqlConnection), CType(myCmd, SqlCommand), CType(myTr, SqlTransaction))
                Case DatabaseType.MySql
                    SaveLogMySQL(Me.Text, Me.Name, TxtContractno.Text, "E", "", CType(myConn, MySqlConnection), CType(myCmd, MySqlCommand), CType(myTr, MySqlTransaction))
            End Select
            ' The commit happens only after every step above has succeeded. The form is cleared
            ' afterwards only when myClearText is "Y".
            With myTr
                .Commit()
            End With
            myConn.Close()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            ' The error text is added after mErrorMsg. Rollback sits in its own Try and swallows
            ' its own errors. This matters because myTr may not belong to a live transaction when
            ' the failure happened before BeginTransaction, such as while opening the connection.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' The Finally block runs after success, after failure and after the not-found exit. It
            ' resets the form caption through SetMode with "Add" and closes the connection once
            ' more; closing an already closed ADO.NET connection raises no error.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub
#End Region
End Class
