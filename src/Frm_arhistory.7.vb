' Loads one customer's record, found by ID card number, into the form's edit controls and builds a
' single grid listing all of that customer's contracts. It picks OLE DB, SQL Server or MySQL
' classes from myDatabasetype and then runs every query through the shared myConn, myCmd, mySqldr
' and myAdapter members. Rows from Arcardhead, Arcredithead and Loancardhead all go into one table
' shaped by the Arcardhead query, tagged with Cardtype 1, 2 or 3. Each row gets paid and remaining
' amounts from extra per-contract queries on the views. Every reader is closed before the next
' command runs on the same connection, as a single connection requires for these providers.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_arhistory
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Takes the ID card value to look up; single quotes in it are doubled before it is put into
    ''' each query literal, so a value such as O'Neil stays inside the quotes.
    ''' </summary>
    Private Sub ShowArhistory(ByVal SeekCode As String)
        ' Fresh connection and command objects are made on each call; if myDatabasetype matches
        ' none of the three cases, the objects from the previous call are reused.
        Select Case myDatabasetype
            Case Enum_DatabaseType.mAccess : myConn = New OleDbConnection() : myCmd = New OleDbCommand()
            Case Enum_DatabaseType.mSqlServer : myConn = New SqlConnection() : myCmd = New SqlCommand()
            Case Enum_DatabaseType.mMySQL : myConn = New MySqlConnection() : myCmd = New MySqlCommand()
        End Select

        Dim Sql As String = ""
        Dim adp As DataSet
        Dim ds As DataSet
        Dim dtr As DataRow
        Try

            With myConn
                ' ADO.NET does not allow ConnectionString to be set on an open connection, so an
                ' open connection is closed before the string is assigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With


            'Display from Arhistory
            Sql = "Select * From Arhistory Where IDCard='" & Replace(SeekCode, "'", "''") & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used. When nothing matches, the controls and the form
            ' title keep whatever they showed before.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ClearPicture()
                Me.Text = SetMode(Me.mFormtext, "Edit")
                ' Columns assigned straight to controls need non-null values. A DBNull here fails
                ' the conversion and jumps to the Catch block. Araddr2 and Artel go through
                ' ToString, which turns DBNull into an empty string.
                TxtIDCard.Text = mySqldr.Item("IDCard")
                TxtCardtype.Text = mySqldr.Item("Cardtype")
                TxtCarddes.Text = mySqldr.Item("Carddes")
                TxtCardexp.DateTime = mySqldr.Item("Cardexp")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtArnickname.Text = mySqldr.Item("Arnickname")
                TxtArbirthday.DateTime = mySqldr.Item("Arbirthday")
                TxtArage.Value = mySqldr.Item("Arage")
                ' A stored "M" selects the first entry; any other value selects the second.
                If mySqldr.Item("Arsex") = "M" Then ComboArsex.SelectedIndex = 0 Else ComboArsex.SelectedIndex = 1


                TxtArsalary.Value = mySqldr.Item("Arsalary")
                TxtArincome.Value = mySqldr.Item("Arincome")
                TxtTotalincome.Value = mySqldr.Item("Totalincome")
                TxtAroccupation.Text = mySqldr.Item("Aroccupation")
                TxtArtaxid.Text = mySqldr.Item("Artaxid")
                TxtArbranchcode.Text = mySqldr.Item("Arbranchcode")
                ' The stored codes are 1-based and the combo indexes are 0-based, so a stored 2
                ' selects index 1. A 0 or a value past the list end makes the assignment throw.
                ComboArmarriestatus.SelectedIndex = mySqldr.Item("Armarriestatus") - 1
                TxtArmarrietitle.Text = mySqldr.Item("Armarrietitle")
                TxtArmarriename.Text = mySqldr.Item("Armarriename")
                TxtArchild.Value = mySqldr.Item("Archild")
                TxtAraddr.Text = mySqldr.Item("Araddr1")
                TxtAraddr2.Text = mySqldr.Item("Araddr2").ToString()
                TxtArtel.Text = mySqldr.Item("Artel").ToString()
                TxtArfax.Text = mySqldr.Item("Arfax")
                TxtArmail.Text = mySqldr.Item("Armail")


                TxtAraddr1_raw.Text = mySqldr.Item("Araddr1_raw")
                TxtAraddr2_raw.Text = mySqldr.Item("Araddr2_raw")
                TxtAraddr1_office.Text = mySqldr.Item("Araddr1_office")
                TxtAraddr2_office.Text = mySqldr.Item("Araddr2_office")
                TxtArtel_office.Text = mySqldr.Item("Artel_office")
                TxtArfax_office.Text = mySqldr.Item("Arfax_office")

                TxtSMS.Text = mySqldr.Item("SMS")

                ComboArhome.SelectedIndex = mySqldr.Item("Arhome") - 1
                ComboArlevel.SelectedIndex = mySqldr.Item("Arlevel") - 1
                ComboSenddoc.SelectedIndex = mySqldr.Item("Senddoc") - 1
                TxtComments.Text = mySqldr.Item("Comments")
                TxtLatitude.Text = mySqldr.Item("Latitude")
                TxtLongitude.Text = mySqldr.Item("Longitude")


                WebBrowser.Visible = False : mPathfile = ""

                ' The old image is disposed before a new one is set, so its resources are released
                ' rather than left to the garbage collector.
                If Not (Picture.Image Is Nothing) Then Picture.Image.Dispose() : Picture.Image = Nothing
                If Not IsDBNull(mySqldr.Item("Arpicture")) Then
                    ' The same raw picture value is kept in two members before it is turned into
                    ' an image for display.
                    mImmages = mySqldr.Item("Arpicture")
                    mBitConvert = mySqldr.Item("Arpicture")
                    Picture.Image = ConvertToImage(mImmages)
                Else
                    Picture.Image = Nothing
                End If
            End If
            ' The reader must be closed here because the adapter fills below reuse myConn.
            mySqldr.Close()


            'View Arcardhead ,Arcredithead
            Sql = "Select Arcardhead.*,Contractno As Cardtype ,Loan As Loanpay, Loan As Interrespay, Loan As Taxpay,"
            ' The aliases copy Contractno and Loan only to create the Cardtype, Loanpay,
            ' Interrespay, Taxpay and remaining columns in the result table. Their fetched values
            ' are thrown away when the table is cleared below.
            Sql = Sql + " Loan As Loanremain, Loan As Interresremain, Loan As Taxremain "
            Sql = Sql & " From Arcardhead  Where IDCard ='" & Replace(SeekCode, "'", "''") & "' Order by  Contractno "
            Select Case myDatabasetype
                Case Enum_DatabaseType.mAccess : myAdapter = New OleDbDataAdapter() : myAdapter.SelectCommand = New OleDbCommand(Sql, myConn)
                Case Enum_DatabaseType.mSqlServer : myAdapter = New SqlDataAdapter() : myAdapter.SelectCommand = New SqlCommand(Sql, myConn)
                Case Enum_DatabaseType.mMySQL : myAdapter = New MySqlDataAdapter() : myAdapter.SelectCommand = New MySqlCommand(Sql, myConn)
            End Select
            ' The query is filled twice. adp becomes the output table and supplies its column
            ' layout; ds keeps the original rows to copy from.
            adp = New DataSet : myAdapter.Fill(adp, "Arcardhead") : ds = New DataSet : myAdapter.Fill(ds, "Arcardhead")

            ' Clear removes rows but keeps the columns, so NewRow below yields rows with the full
            ' aliased schema.
            adp.Clear()
            For i As Integer = 0 To ds.Tables("Arcardhead").Rows.Count - 1
                dtr = adp.Tables("Arcardhead").NewRow
                ' Cardtype tags the source: 1 for Arcardhead rows, 2 for Arcredithead and 3 for
                ' Loancardhead.
                dtr("Cardtype") = "1"
                dtr("Days") = ds.Tables("Arcardhead").Rows(i).Item("Days")
                dtr("Contractno") = ds.Tables("Arcardhead").Rows(i).Item("Contractno")
                dtr("Cardstatus") = ds.Tables("Arcardhead").Rows(i).Item("Cardstatus")
                dtr("Loan") = ds.Tables("Arcardhead").Rows(i).Item("Loan")
                dtr("Interesting") = ds.Tables("Arcardhead").Rows(i).Item("Interesting")
                dtr("Vat") = ds.Tables("Arcardhead").Rows(i).Item("Vat")

                ' View Arcard
                Sql = "Select  Count(Contractno) As Contractnos "
                ' This counts the view rows for the contract whose Status is 'Y'. Group by returns
                ' no row at all when none match, which sends control to the zero branch.
                Sql = Sql + " From View_arcard "
                Sql = Sql & " Where  Contractno ='" & Replace(ds.Tables("Arcardhead").Rows(i).Item("Contractno").ToString(), "'", "''") & "' "
                Sql = Sql + " And Status ='Y' "
                Sql = Sql + " Group by Contractno "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    If Not IsDBNull(mySqldr.Item("Contractnos")) Then
                        ' Paid totals are the contract's fixed per-row amounts times that count.
                        ' For example, a Loan_pay of 500 with 4 matching rows gives a Loanpay of
                        ' 2000.
                        dtr("Loanpay") = ds.Tables("Arcardhead").Rows(i).Item("Loan_pay") * mySqldr.Item("Contractnos")
                        dtr("Interrespay") = ds.Tables("Arcardhead").Rows(i).Item("Interres_pay") * mySqldr.Item("Contractnos")
                        dtr("Taxpay") = ds.Tables("Arcardhead").Rows(i).Item("Vat_pay") * mySqldr.Item("Contractnos")


                    Else
                        dtr("Loanpay") = 0
                        dtr("Interrespay") = 0
                        dtr("Taxpay") = 0
                    End If
                Else
                    dtr("Loanpay") = 0
                    dtr("Interrespay") = 0
                    dtr("Taxpay") = 0
                End If
                mySqldr.Close()


                ' Only the first 'N' row by Item order is read, and it supplies the remaining
                ' figures.
                Sql = "Select  * From View_arcard "
                Sql = Sql & " Where  Contractno ='" & Replace(ds.Tables("Arcardhead").Rows(i).Item("Contractno").ToString(), "'", "''") & "' "
                Sql = Sql + " And Status ='N' "
                Sql = Sql + " Order by Item "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' The remaining amount adds back the pay of that first unpaid row. A
                    ' Loan_remain of 3000 with a Loan_pay of 500 gives a Loanremain of 3500. With
                    ' no 'N' rows, all three remaining values are 0.
                    dtr("Loanremain") = mySqldr.Item("Loan_remain") + mySqldr.Item("Loan_pay")
                    dtr("Interresremain") = mySqldr.Item("Interres_remain") + mySqldr.Item("Interres_pay")
                    dtr("Taxremain") = mySqldr.Item("Tax_remain") + mySqldr.Item("Vat_pay")
                Else
                    dtr("Loanremain") = 0
                    dtr("Interresremain") = 0
                    dtr("Taxremain") = 0
                End If
                mySqldr.Close()
                ' The row is added only after both view lookups, so every column is set before it
                ' reaches the table.
                adp.Tables("Arcardhead").Rows.Add(dtr)
            Next

            ' Credit contracts are read with a new adapter and a new ds, but their rows still go
            ' into adp's Arcardhead table so the grid shows one combined list.
            Sql = "Select * From Arcredithead  Where IDCard ='" & Replace(SeekCode, "'", "''") & "' Order by  Contractno "
            Select Case myDatabasetype
                Case Enum_DatabaseType.mAccess : myAdapter = New OleDbDataAdapter() : myAdapter.SelectCommand = New OleDbCommand(Sql, myConn)
                Case Enum_DatabaseType.mSqlServer : myAdapter = New SqlDataAdapter() : myAdapter.SelectCommand = New SqlCommand(Sql, myConn)
                Case Enum_DatabaseType.mMySQL : myAdapter = New MySqlDataAdapter() : myAdapter.SelectCommand = New MySqlCommand(Sql, myConn)
            End Select
            ds = New DataSet : myAdapter.Fill(ds, "Arcredithead")
            For i As Integer = 0 To ds.Tables("Arcredithead").Rows.Count - 1
                dtr = adp.Tables("Arcardhead").NewRow
                dtr("Cardtype") = "2"
                dtr("Days") = ds.Tables("Arcredithead").Rows(i).Item("Days")
                dtr("Contractno") = ds.Tables("Arcredithead").Rows(i).Item("Contractno")
                dtr("Cardstatus") = ds.Tables("Arcredithead").Rows(i).Item("Cardstatus")
                dtr("Loan") = ds.Tables("Arcredithead").Rows(i).Item("Loan")
                dtr("Interesting") = ds.Tables("Arcredithead").Rows(i).Item("Interesting")
                dtr("Vat") = ds.Tables("Arcredithead").Rows(i).Item("Vat")


                ' Unlike the Arcardhead branch, credit payments are summed from the view rather
                ' than worked out from a count. Sum can return NULL per column, which is why each
                ' one is checked separately.
                Sql = "Select  Sum(Loanpay) As Loanpays,Sum(Interrespay) As Interrespays,Sum(Taxpay) As Taxpays "
                Sql = Sql + " From View_arcredit "
                Sql = Sql & " Where  Contractno ='" & Replace(ds.Tables("Arcredithead").Rows(i).Item("Contractno").ToString(), "'", "''") & "' "
                Sql = Sql + " And Status ='Y' "
                Sql = Sql + " Group by Contractno "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then

                    If Not IsDBNull(mySqldr.Item("Loanpays")) Then
                        dtr("Loanpay") = mySqldr.Item("Loanpays")
                    Else
                        dtr("Loanpay") = 0
                    End If

                    If Not IsDBNull(mySqldr.Item("Interrespays")) Then
                        dtr("Interrespay") = mySqldr.Item("Interrespays")
                    Else
                        dtr("Interrespay") = 0
                    End If

                    If Not IsDBNull(mySqldr.Item("Taxpays")) Then
                        dtr("Taxpay") = mySqldr.Item("Taxpays")
                    Else
                        dtr("Taxpay") = 0
                    End If



                Else
                    dtr("Loanpay") = 0
                    dtr("Interrespay") = 0
                    dtr("Taxpay") = 0
                End If
                mySqldr.Close()


                ' This follows the same first-unpaid-row rule as the Arcardhead branch but uses
                ' the View_arcredit column names, which have no underscores.
                Sql = "Select  * From View_arcredit "
                Sql = Sql & " Where  Contractno ='" & Replace(ds.Tables("Arcredithead").Rows(i).Item("Contractno").ToString(), "'", "''") & "' "
                Sql = Sql + " And Status ='N' "
                Sql = Sql + " Order by Item ASC "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    dtr("Loanremain") = mySqldr.Item("Loanremain") + mySqldr.Item("Loanpay")
                    dtr("Interresremain") = mySqldr.Item("Interresremain") + mySqldr.Item("Interrespay")
                    dtr("Taxremain") = mySqldr.Item("Taxremain") + mySqldr.Item("Taxpay")

                Else
                    dtr("Loanremain") = 0
                    dtr("Interresremain") = 0
                    dtr("Taxremain") = 0
                End If
                mySqldr.Close()
                adp.Tables("Arcardhead").Rows.Add(dtr)
            Next

            ' Loan contracts fill the same combined table. Their interest comes from the view
            ' rather than the head row.
            Sql = "Select * From Loancardhead  Where IDCard ='" & Replace(SeekCode, "'", "''") & "' Order by  Contractno "
            Select Case myDatabasetype
                Case Enum_DatabaseType.mAccess : myAdapter = New OleDbDataAdapter() : myAdapter.SelectCommand = New OleDbCommand(Sql, myConn)
                Case Enum_DatabaseType.mSqlServer : myAdapter = New SqlDataAdapter() : myAdapter.SelectCommand = New SqlCommand(Sql, myConn)
                Case Enum_DatabaseType.mMySQL : myAdapter = New MySqlDataAdapter() : myAdapter.SelectCommand = New MySqlCommand(Sql, myConn)
            End Select
            ds = New DataSet : myAdapter.Fill(ds, "Loancardhead")
            For i As Integer = 0 To ds.Tables("Loancardhead").Rows.Count - 1
                dtr = adp.Tables("Arcardhead").NewRow
                dtr("Cardtype") = "3"
                dtr("Days") = ds.Tables("Loancardhead").Rows(i).Item("Days")
                dtr("Contractno") = ds.Tables("Loancardhead").Rows(i).Item("Contractno")
                dtr("Cardstatus") = ds.Tables("Loancardhead").Rows(i).Item("Cardstatus")
                dtr("Loan") = ds.Tables("Loancardhead").Rows(i).Item("Loan")

                ' Loan contracts carry no VAT, so every tax column is fixed at 0.
                dtr("Vat") = 0
                dtr("Taxpay") = 0
                dtr("Taxremain") = 0

                ' No Status filter is applied here, so Interest, Loan_pay and Interest_pay are
                ' summed over every view row of the contract.
                Sql = "Select  Sum(Interest) As Interests, Sum(Loan_pay) As Loan_pays, Sum(Interest_pay) As Interest_pays "
                Sql = Sql + " From View_loancard "
                Sql = Sql & " Where  Contractno ='" & Replace(ds.Tables("Loancardhead").Rows(i).Item("Contractno").ToString(), "'", "''") & "' "
                Sql = Sql + " Group by Contractno "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then

                    If Not IsDBNull(mySqldr.Item("Interests")) Then
                        dtr("Interesting") = mySqldr.Item("Interests")
                    Else
                        dtr("Interesting") = 0
                    End If

                    If Not IsDBNull(mySqldr.Item("Loan_pays")) Then
                        dtr("Loanpay") = mySqldr.Item("Loan_pays")
                    Else
                        dtr("Loanpay") = 0
                    End If

                    If Not IsDBNull(mySqldr.Item("Interest_pays")) Then
                        dtr("Interrespay") = mySqldr.Item("Interest_pays")
                    Else
                        dtr("Interrespay") = 0
                    End If

                Else
                    dtr("Interesting") = 0
                    dtr("Loanpay") = 0
                    dtr("Interrespay") = 0
                End If
                mySqldr.Close()


                Sql = "Select  * From View_loancard "
                Sql = Sql & " Where  Contractno ='" & Replace(ds.Tables("Loancardhead").Rows(i).Item("Contractno").ToString(), "'", "''") & "' "
                ' Descending Item order makes the first row read the highest Item. Its remaining
                ' values are taken as they are, without adding back its pay as the other two
                ' branches do.
                Sql = Sql + " Order by Item DESC "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    dtr("Loanremain") = mySqldr.Item("Loan_remain")
                    dtr("Interresremain") = mySqldr.Item("Interest_remain")

                Else
                    ' When the view has no rows, the whole loan is counted as remaining and the
                    ' interest is worked out from the head row. For example, Loan 10000 at
                    ' Interestrate 12 gives an Interresremain of 10000 * 12 / 100 = 1200.
                    dtr("Loanremain") = ds.Tables("Loancardhead").Rows(i).Item("Loan")
                    dtr("Interresremain") = (ds.Tables("Loancardhead").Rows(i).Item("Loan") * ds.Tables("Loancardhead").Rows(i).Item("Interestrate")) / 100
                End If
                mySqldr.Close()


                adp.Tables("Arcardhead").Rows.Add(dtr)

            Next
            ' The grid is bound only once all three sources have been appended. Any exception
            ' earlier leaves the previous data source in place.
            GridControl.DataSource = adp.Tables("Arcardhead")
            myConn.Close()

        Catch ex As Exception
            ' Any failure in the lookups or conversions ends the whole load: the message is
            ' prefixed with mErrorMsg and the connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

End Class
