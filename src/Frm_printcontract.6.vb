' Loads one credit contract into the print form by its contract number and fills the form's
' controls from a chain of queries. ShowArcredit reads the contract header first, then the buyer's
' history record by ID card, then one product table picked by the header's group code, then the
' first guarantor and that guarantor's history, and last the list of every guarantor ID. All the
' queries share the form-level myConn, myCmd and mySqldr, so each reader is closed before the next
' ExecuteReader. A missing row clears the matching controls, and any exception ends the load with
' a warning box.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports Microsoft.VisualBasic.PowerPacks.Printing
Imports DevExpress.XtraGrid.Views
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Export

Imports DevExpress.LookAndFeel
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors

Partial Public Class Frm_printcontract
    Inherits System.Windows.Forms.Form

#Region "Method"
    ''' <summary>
    ''' SeekCode is the contract number to show. The method fills text, date and numeric controls
    ''' and returns nothing, so callers read the results from the form.
    ''' </summary>
    Private Sub ShowArcredit(ByVal SeekCode As String)
        ' The provider follows myDatabasetype: 0 builds OleDb objects, 1 builds SQL Server objects
        ' and 2 builds MySQL objects. Any other value leaves myConn and myCmd as they were before
        ' the call.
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

        Dim mySQLStr As String = ""
        Dim myDr As OleDb.OleDbDataReader
        Dim myDRSQL As SqlClient.SqlDataReader
        Dim myDRMySQL As MySql.Data.MySqlClient.MySqlDataReader
        Dim ds As DataSet
        Dim intCount As Integer

        Try
            With myConn
                ' The connection object is new at this point, so this close only matters if myConn
                ' was reused from an earlier call.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            mySQLStr = "Select * From Arcredithead Where Contractno=@Contractno "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQLStr
                .Connection = myConn
                .Parameters.Clear()
                ' A Nothing SeekCode is sent as an empty string, so the parameter always has a
                ' value. Each query here has only one parameter, so OleDb's positional binding
                ' still matches the named marker.
                .Parameters.AddWithValue("@Contractno", If(SeekCode, ""))
                mySqldr = .ExecuteReader
            End With

            ' Only the first header row is used. HasRows reports whether the result has any row,
            ' whatever Read returned. Each Item value is converted implicitly into a control
            ' property, so a DBNull in any of these columns raises an exception and goes to the
            ' Catch block.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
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
                TxtPayround.Value = mySqldr.Item("Monthpayment")


                TxtPayment.Value = mySqldr.Item("Payment")
                TxtPayday.Value = mySqldr.Item("Payday")
                ' Stgroup is kept as text in LabelDes and later chooses which product table
                ' describes the item. Refproduct holds the key that is looked up in that table.
                LabelDes.Text = mySqldr.Item("Stgroup")

                LabelRefproduct.Text = mySqldr.Item("Refproduct")

                ' The header reader must be closed before the history query runs, because one
                ' connection here serves only one open reader at a time. Both address fields are
                ' filled from the raw columns, once into the _raw boxes and once into the boxes
                ' that are printed.
                If TxtIDCard.Text <> "" Then
                    mySqldr.Close()
                    mySQLStr = "Select * From Arhistory Where IDCard=@IDCard "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQLStr
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@IDCard", TxtIDCard.Text)
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtAraddr1_raw.Text = mySqldr.Item("Araddr1_raw")
                        TxtAraddr2_raw.Text = mySqldr.Item("Araddr2_raw")
                        TxtArage.Value = mySqldr.Item("Arage")
                        TxtCarddes.Text = mySqldr.Item("Carddes")


                        TxtAraddr1.Text = mySqldr.Item("Araddr1_raw")
                        TxtAraddr2.Text = mySqldr.Item("Araddr2_raw")

                    Else
                        ' No history row for the ID card gives blank addresses and an age of 0.
                        TxtAraddr1_raw.Text = ""
                        TxtAraddr2_raw.Text = ""
                        TxtArage.Value = 0
                        TxtCarddes.Text = ""


                        TxtAraddr1.Text = ""
                        TxtAraddr2.Text = ""
                    End If
                    mySqldr.Close()
                Else
                    ' An empty ID card skips the history lookup entirely and clears the same
                    ' fields.
                    TxtAraddr1_raw.Text = ""
                    TxtAraddr2_raw.Text = ""
                    TxtArage.Value = 0
                    TxtCarddes.Text = ""
                    TxtAraddr1.Text = ""
                    TxtAraddr2.Text = ""
                End If
                ' Closing again here is harmless even though the inner branch has already closed
                ' the reader.
                mySqldr.Close()


                ' Group codes "1" to "4" query Electronic, Car, Property and Other in turn. Any
                ' other code runs no query and leaves Txtdes1 to Txtdes3 with whatever they held
                ' before.
                If LabelDes.Text = "1" Then

                    mySQLStr = "Select * From Electronic "
                    mySQLStr = mySQLStr & " Where Electronic_SN=@Electronic_SN "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQLStr
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Electronic_SN", LabelRefproduct.Text)
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then


                        ' The caption labels on the form are put into the text, so the printed
                        ' line follows their wording. On a match this branch sets the first two
                        ' lines and clears Txtdes3.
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
                    mySQLStr = "Select * From Car "
                    mySQLStr = mySQLStr & " Where Car_machineno=@Car_machineno "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQLStr
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Car_machineno", LabelRefproduct.Text)
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then


                        ' Each value follows the caption of its label. For example, a brand column
                        ' value would appear as the LbBrand caption, a colon, two spaces and then
                        ' the value, with three spaces between pairs. The car details are spread
                        ' over three lines, and the registration date stands alone on the third.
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

                    mySQLStr = "Select * From Property "
                    mySQLStr = mySQLStr & " Where PropertyID=@PropertyID "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQLStr
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@PropertyID", LabelRefproduct.Text)
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then


                        ' Property lines carry no captions. Each line joins two columns with two
                        ' spaces: the part and Landdes1, then Landdes2 and 3, then Landdes4 and 5.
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

                    mySQLStr = "Select * From Other "
                    mySQLStr = mySQLStr & " Where OtherID=@OtherID "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQLStr
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@OtherID", LabelRefproduct.Text)
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then


                        ' Only the brand gets a caption here. The Otherdes columns are joined in
                        ' pairs, in the same way as the property lines.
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



                ' TxtContractno was set from the header row, so this check follows the stored
                ' contract number and not SeekCode.
                If Me.TxtContractno.Text <> "" Then

                    mySQLStr = "Select * From Arcreditsecure Where Contractno=@Contractno "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQLStr
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", Me.TxtContractno.Text)
                        mySqldr = .ExecuteReader
                    End With

                    ' Only the first guarantor row fills the name and ID fields. The loop further
                    ' down lists all of the guarantors.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then


                        Me.TxtIDCard2.Text = mySqldr.Item("SecuID")
                        Me.TxtArtitle2.Text = mySqldr.Item("Secutitle")
                        Me.TxtArname2.Text = mySqldr.Item("Secuname")



                        mySqldr.Close()
                        mySQLStr = "Select * From Arhistory Where IDCard=@IDCard "

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySQLStr
                            .Connection = myConn
                            .Parameters.Clear()
                            ' The guarantor's address and age come from the same Arhistory table
                            ' as the buyer's, keyed by the guarantor's ID card.
                            .Parameters.AddWithValue("@IDCard", Me.TxtIDCard2.Text)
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
                        ' With no guarantor row, every guarantor field is blanked, including the
                        ' history fields.
                        TxtIDCard2.Text = ""
                        TxtArtitle2.Text = ""
                        TxtArname2.Text = ""


                        TxtAraddr1_raw2.Text = ""
                        TxtAraddr2_raw2.Text = ""
                        TxtArage2.Value = 0
                        TxtCarddes2.Text = ""
                    End If
                    mySqldr.Close()

                    '* Combo of SecuID * หุ้นส่วน

                    mySQLStr = "Select * From Arcreditsecure Where Contractno=@Contractno  "

                    ' The table is queried a second time because the earlier reader only used its
                    ' first row and has already been closed.
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQLStr
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", Me.TxtContractno.Text)
                        mySqldr = .ExecuteReader
                    End With

                    ComboSecuID.Items.Clear()
                    ' Every guarantor row adds its SecuID, so a contract with three guarantors
                    ' gives three combo entries in query order.
                    While (mySqldr.Read())
                        ComboSecuID.Items.Add(mySqldr.Item("SecuID"))
                    End While
                    mySqldr.Close()
                    If ComboSecuID.Items.Count > 0 Then
                        ' ChangeSecure puts a connection of its own in myConn.
                        myConn.Close()
                        ' Selecting the first entry only happens when at least one ID exists, so
                        ' an empty combo is left with no selection.
                        ComboSecuID.SelectedIndex = 0
                    End If
                    mySqldr.Close()

                End If
                mySqldr.Close()
            End If
            ' This path is also reached when the header query finds no row; in that case no
            ' control is changed.
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' The warning text is mErrorMsg followed by the exception message. The connection is
            ' closed so that the next call starts from a closed state.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#End Region
End Class
