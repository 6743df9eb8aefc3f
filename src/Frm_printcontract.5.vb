' Fills the contract print form's fields from the database for one contract number. ShowArcard
' picks the provider classes from myDatabasetype and opens the shared myConn. It then runs a chain
' of single-row lookups through the shared myCmd and mySqldr: the contract head, the buyer's
' Arhistory row by ID card, the item record in the table chosen by Stgroup, and the Arcardsecure
' guarantor rows. Before each query, SetSeekParameter replaces the command's one parameter, so
' every query uses @SeekValue. Each reader is closed before the next ExecuteReader because all
' queries share one connection.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevComponents.DotNetBar
Partial Public Class Frm_printcontract
    Inherits System.Windows.Forms.Form

    Private Sub SetSeekParameter(ByVal SeekValue As String)
        Dim prm As System.Data.IDbDataParameter
        myCmd.Parameters.Clear()
        prm = myCmd.CreateParameter()
        prm.ParameterName = "@SeekValue"
        prm.Value = SeekValue
        myCmd.Parameters.Add(prm)
    End Sub

    ''' <summary>
    ''' Loads the contract whose Contractno equals SeekCode, together with its buyer details, item
    ''' description and guarantor details, into the form's controls.
    ''' </summary>
    Private Sub ShowArcard(ByVal SeekCode As String)
        Dim mySql As String = ""
        Dim bkds As DataSet

        ' New provider objects are made on each call. A myDatabasetype outside 0 to 2 creates
        ' nothing and keeps whatever myConn and myCmd already hold.
        Select Case myDatabasetype
            Case 0        '本機:ACCESS資料庫
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1        '網路:SQL資料庫
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2        '網路:MySQL資料庫
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Try
            With myConn
                ' Closing first lets ConnectionString be reassigned, which these providers refuse
                ' on an open connection.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            '-------------------
            '讀資料
            mySql = "Select * From Arcardhead Where Contractno=@SeekValue "
            ' Parameters are cleared and rebuilt here, so setting them before CommandText is fine.
            SetSeekParameter(SeekCode)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Read is called once and HasRows is tested afterwards, so only the first matching row
            ' is used. If no contract matches, every field keeps its earlier contents.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values are assigned without checking for DBNull. A null column fails the
                ' conversion and jumps to the Catch, leaving the form partly filled.
                TxtContractno.Text = mySqldr.Item("Contractno")
                TxtDays.DateTime = mySqldr.Item("Days")
                TxtFirstpayday.DateTime = mySqldr.Item("Firstpayday")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtIDCard.Text = mySqldr.Item("IDCard")

                TxtPrice.Value = mySqldr.Item("Price")
                TxtDown.Value = mySqldr.Item("Down")
                TxtLoan.Value = mySqldr.Item("Loan")
                TxtInteresting.Value = mySqldr.Item("Interesting")
                TxtTotalall.Value = mySqldr.Item("Totalall")
                TxtPayround.Value = mySqldr.Item("Payround")
                TxtPayment.Value = mySqldr.Item("Payment")
                TxtPayday.Value = mySqldr.Item("Payday")

                ' Stgroup is kept in LabelDes because it later selects which item table to read.
                ' Refproduct is kept in LabelRefproduct as that item's key.
                LabelDes.Text = mySqldr.Item("Stgroup")
                LabelRefproduct.Text = mySqldr.Item("Refproduct")

                ' The contract reader must be closed before this query runs, since the connection
                ' serves one open reader at a time.
                If TxtIDCard.Text <> "" Then
                    mySqldr.Close()
                    mySql = "Select * From Arhistory Where IDCard=@SeekValue "
                    SetSeekParameter(TxtIDCard.Text)
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The address fields without the _raw suffix are given the same raw values
                        ' as the _raw fields.
                        TxtAraddr1_raw.Text = mySqldr.Item("Araddr1_raw")
                        TxtAraddr2_raw.Text = mySqldr.Item("Araddr2_raw")
                        TxtArage.Value = mySqldr.Item("Arage")
                        TxtCarddes.Text = mySqldr.Item("Carddes")
                        TxtAraddr1.Text = mySqldr.Item("Araddr1_raw")
                        TxtAraddr2.Text = mySqldr.Item("Araddr2_raw")
                    Else
                        ' Blanking these when the buyer has no history row stops a previously
                        ' shown contract's address and age from staying on screen.
                        TxtAraddr1_raw.Text = ""
                        TxtAraddr2_raw.Text = ""
                        TxtArage.Value = 0
                        TxtCarddes.Text = ""
                        TxtAraddr1.Text = ""
                        TxtAraddr2.Text = ""
                    End If
                    mySqldr.Close()
                Else
                    TxtAraddr1_raw.Text = ""
                    TxtAraddr2_raw.Text = ""
                    TxtArage.Value = 0
                    TxtCarddes.Text = ""
                    TxtAraddr1.Text = ""
                    TxtAraddr2.Text = ""
                End If

                ' Close on a reader that is already closed does nothing, so these repeated Close
                ' calls are harmless.
                mySqldr.Close()
                '-------------------
                '讀物品資料
                If LabelDes.Text = "1" Then
                    '*********手機資料************
                    mySql = "Select * From Electronic "
                    ' Stgroup 1 reads Electronic, 2 Car, 3 Property and 4 Other. Any other value
                    ' leaves Txtdes1 to Txtdes3 as they were.
                    mySql = mySql & " Where Electronic_SN=@SeekValue "
                    SetSeekParameter(LabelRefproduct.Text)
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' Each value follows the caption of the matching label on the form. For
                        ' example, part "A" and brand "B" give "A   <LbBrand caption>:  B" and so
                        ' on. A missing row blanks all three description lines.
                        Txtdes1.Text = mySqldr.Item("Electronic_part") & "   " & LbBrand.Text & ":  " & mySqldr.Item("Electronic_brand") & "   " & LbClass.Text & ":  " & mySqldr.Item("Electronic_model") & "   " & LbColor.Text & ":  " & mySqldr.Item("Electronic_color") & "   " & Lbmachineno.Text & ":  " & mySqldr.Item("Electronic_SN")
                        Txtdes2.Text = mySqldr.Item("Electronic_other")
                        Txtdes3.Text = ""
                    Else
                        Txtdes1.Text = ""
                        Txtdes2.Text = ""
                        Txtdes3.Text = ""
                    End If
                    mySqldr.Close()

                ElseIf LabelDes.Text = "2" Then
                    '*********機車資料************
                    mySql = "Select * From Car "
                    mySql = mySql & " Where Car_machineno=@SeekValue "
                    SetSeekParameter(LabelRefproduct.Text)
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The vehicle description is split over three lines: identity and tank
                        ' number, then engine, registration number and province, then registration
                        ' date.
                        Txtdes1.Text = mySqldr.Item("Car_part") & "   " & LbBrand.Text & ":  " & mySqldr.Item("Car_brand") & "   " & LbClass.Text & ":  " & mySqldr.Item("Car_model") & "   " & LbColor.Text & ":  " & mySqldr.Item("Car_color") & "   " & LbClassyear.Text & ":  " & mySqldr.Item("Car_modelyear") & "   " & LbCarno.Text & ":  " & mySqldr.Item("Car_tankno") & "   "
                        Txtdes2.Text = LbEngineno.Text & ":  " & mySqldr.Item("Car_machineno") & "   " & LbCarregno.Text & ":  " & mySqldr.Item("Car_regno") & "   " & LbProvince.Text & ":  " & mySqldr.Item("Car_province") & "   "
                        Txtdes3.Text = LbRegday.Text & ":  " & mySqldr.Item("Car_regis")
                    Else
                        Txtdes1.Text = ""
                        Txtdes2.Text = ""
                        Txtdes3.Text = ""
                    End If
                    mySqldr.Close()

                ElseIf LabelDes.Text = "3" Then
                    '*********土地資料************
                    mySql = "Select * From Property "
                    mySql = mySql & " Where PropertyID=@SeekValue "
                    SetSeekParameter(LabelRefproduct.Text)
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' Each property line pairs two land description columns separated by two
                        ' spaces.
                        Txtdes1.Text = mySqldr.Item("Property_part") & "  " & mySqldr.Item("Landdes1")
                        Txtdes2.Text = mySqldr.Item("Landdes2") & "  " & mySqldr.Item("Landdes3")
                        Txtdes3.Text = mySqldr.Item("Landdes4") & "  " & mySqldr.Item("Landdes5")
                    Else
                        Txtdes1.Text = ""
                        Txtdes2.Text = ""
                        Txtdes3.Text = ""
                    End If
                    mySqldr.Close()

                ElseIf LabelDes.Text = "4" Then
                    '*********其它資料************
                    mySql = "Select * From Other "
                    mySql = mySql & " Where OtherID=@SeekValue "
                    SetSeekParameter(LabelRefproduct.Text)
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' Other items put part, brand and the first description on line one, then
                        ' the remaining descriptions two per line.
                        Txtdes1.Text = mySqldr.Item("Other_part") & "   " & LbBrand.Text & ":   " & mySqldr.Item("Other_brand") & "   " & mySqldr.Item("Otherdes1") & "   "
                        Txtdes2.Text = mySqldr.Item("Otherdes2") & "  " & mySqldr.Item("Otherdes3") & "   "
                        Txtdes3.Text = mySqldr.Item("Otherdes4") & "  " & mySqldr.Item("Otherdes5") & "   "
                    Else
                        Txtdes1.Text = ""
                        Txtdes2.Text = ""
                        Txtdes3.Text = ""
                    End If
                    mySqldr.Close()

                End If
                mySqldr.Close()

                '*********讀資料************
                '----安心卡資訊
                If TxtContractno.Text <> "" Then
                    ' Only the first guarantor row fills the second set of fields. The guarantor's
                    ' SecuID is then used to fetch that person's Arhistory row.
                    mySql = "Select * From Arcardsecure Where Contractno=@SeekValue "
                    SetSeekParameter(TxtContractno.Text)
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtIDCard2.Text = mySqldr.Item("SecuID")
                        TxtArtitle2.Text = mySqldr.Item("Secutitle")
                        TxtArname2.Text = mySqldr.Item("Secuname")

                        mySqldr.Close()
                        mySql = "Select * From Arhistory Where IDCard=@SeekValue "
                        ' SecuID is used even when empty, in which case the lookup matches IDCard
                        ' equal to an empty string.
                        SetSeekParameter(TxtIDCard2.Text)
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            TxtAraddr1_raw2.Text = mySqldr.Item("Araddr1_raw")
                            TxtAraddr2_raw2.Text = mySqldr.Item("Araddr2_raw")
                            TxtArage2.Value = mySqldr.Item("Arage")
                            TxtCarddes2.Text = mySqldr.Item("Carddes")
                        Else
                            TxtAraddr1_raw2.Text = ""
                            TxtAraddr2_raw2.Text = ""
                            TxtArage2.Value = 0
                            TxtCarddes2.Text = ""
                        End If
                        mySqldr.Close()
                    Else
                        ' With no guarantor row, every guarantor field is blanked so nothing from
                        ' an earlier contract is left behind.
                        TxtIDCard2.Text = ""
                        TxtArtitle2.Text = ""
                        TxtArname2.Text = ""
                        TxtAraddr1_raw2.Text = ""
                        TxtAraddr2_raw2.Text = ""
                        TxtArage2.Value = 0
                        TxtCarddes2.Text = ""
                    End If
                    mySqldr.Close()

                    ' The same table is queried again, this time to list every SecuID on the
                    ' contract instead of only the first.
                    mySql = "Select * From Arcardsecure   Where Contractno=@SeekValue "
                    SetSeekParameter(TxtContractno.Text)
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    ' Clearing first keeps repeated calls from piling up the previous contract's
                    ' guarantors.
                    ComboSecuID.Items.Clear()
                    Do While mySqldr.Read
                        ComboSecuID.Items.Add(mySqldr.Item("SecuID"))
                    Loop
                    mySqldr.Close()
                    If ComboSecuID.Items.Count > 0 Then
                        ' ChangeSecure puts a connection of its own in myConn.
                        myConn.Close()
                        ' A guarantor is selected only when the list has at least one entry. With
                        ' an empty list, the fields keep the values set above.
                        ComboSecuID.SelectedIndex = 0
                    End If
                    mySqldr.Close()
                    If ComboSecuID.Text = "" Then
                    End If
                End If
                mySqldr.Close()
            End If
            '----其他
            mySqldr.Close()
            ' The connection is closed on the normal path. The Catch closes it on the error path
            ' too.
            myConn.Close()
        Catch ex As Exception
            ' The message box shows the exception text after the mErrorMsg prefix, and loading
            ' stops at the failing step.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub


End Class
