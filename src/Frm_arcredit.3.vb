' Loads the signed-in user's rights for this credit-contract form, resets the form to a blank
' new-contract state and sends Save to the add or edit routine. CleckPermission reads one
' Permission row and disables toolbar buttons; its flags are reused by SaveData. ClearText resets
' every field and then calls SetTemp, which binds the three detail grids to empty-schema tables
' and pads two of them with blank rows. Each routine opens and closes the shared connection,
' picking the provider from myDatabasetype: 0 OleDb, 1 SQL Server, 2 MySQL.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_arcredit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a fresh connection and command for the configured provider, so parameters from an
    ''' earlier call on a shared command are not carried over.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case Is = 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case Is = 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case Is = 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Dim mFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb takes positional "?" markers while the other providers take named ones, so the
            ' two AddWithValue calls must stay in Usercode, Formname order for the OleDb case to
            ' bind correctly.
            mSql = "Select * From Permission Where Usercode=" & If(myDatabasetype = 0, "?", "@Usercode") & " "
            mSql = mSql & "And Formname=" & If(myDatabasetype = 0, "?", "@Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. If no row exists, the m* flags and the toolbar
            ' buttons keep whatever state they already had.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Flags are uppercased strings, and only the exact value "N" disables anything.
                ' Any other value, including blank, leaves the button enabled.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays usable if either add or edit is allowed, because SaveData picks
                ' between the two by mode.
                If mCanadd = "N" And mCanedit = "N" Then
                    ToolStripSave.Enabled = False
                End If
                If mCandelete = "N" Then
                    ToolStripDel.Enabled = False
                End If
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any failure, whether in connecting, in the query or with a missing column, is shown
            ' to the user and the connection is closed. The flags read so far stay set.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' mChkLoop is held False while the fields are reset. SetTemp also sets it False and does not
    ''' restore it, so the final assignment in this method is what turns it back on.
    ''' </summary>
    Private Sub ClearText()
        mChkLoop = False
        ' The caption is rewritten with the Add mode marker, which SaveData later reads through
        ' ChkMode to choose AddData.
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "N"
        TxtContractno.Text = ""
        TxtDays.DateTime = Date.Now
        TxtIDCard.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        ComboArtype.SelectedIndex = 0
        ComboCardstatus.SelectedIndex = 0
        ComboStgroup.SelectedIndex = 0
        TxtRefproduct.Text = ""
        TxtQuan.Value = 1
        TxtAmount.Value = 0
        TxtPrice.Value = 0
        TxtDown.Value = 0
        TxtLoan.Value = 0
        TxtInterestrate.Value = 0
        TxtPayment.Value = 0
        ComboTaxtype.SelectedIndex = 0
        TxtTaxrate.Value = myTaxrate
        ' The tax calculation type defaults to the third entry, while the tax rate and fine type
        ' come from the shared defaults myTaxrate and myFinetype.
        ComboTaxcalctype.SelectedIndex = 2
        TxtInteresting.Value = 0
        TxtVat.Value = 0
        TxtTotalall.Value = 0
        TxtLowpayment.Value = 0
        TxtMonthpayment.Value = 0
        ' The value of 1 is replaced two lines later by the day of the month of the first pay
        ' date, which was just set to today. On the 15th, for example, Payday ends as 15.
        TxtPayday.Value = 1
        TxtFirstpayday.DateTime = Date.Now
        TxtPayday.Value = TxtFirstpayday.DateTime.Day
        ComboPaytype.SelectedIndex = 0
        TxtPaytypedes.Text = ""
        TxtPersoncode.Text = ""
        TxtPersonname.Text = ""
        TxtZonecode.Text = ""
        TxtZonedes.Text = ""
        TxtSalecode.Text = ""
        TxtSaledes.Text = ""
        TxtComments.Text = ""
        TxtAssetcode.Text = ""
        TxtAssetdes.Text = ""
        ComboFinetype.SelectedIndex = myFinetype
        ' Rebuilds the three detail grids only after the header fields are cleared, then returns
        ' to the first tab with focus on the contract number.
        SetTemp()
        TabControl.SelectedTab = TabPage1
        TxtContractno.Focus()
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Each query filters on a fixed marker contract number, so the fill gives each grid its
    ''' table's columns to bind to before rows are added.
    ''' </summary>
    Private Sub SetTemp()
        mChkLoop = False
        Select Case myDatabasetype
            Case Is = 0
                myConn = New OleDbConnection
            Case Is = 1
                myConn = New SqlClient.SqlConnection
            Case Is = 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '--------------------------------------------
            mSql = "Select * From Arcreditdetail  Where Contractno=" & "'" & "XXXBlankXXX" & "' "
            ' The adapter and its select command are rebuilt for each of the three queries on the
            ' same open connection.
            Select Case myDatabasetype
                Case Is = 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case Is = 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case Is = 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            Dim myDS As New DataSet
            Dim I As Integer
            myAdapter.Fill(myDS, "Arcreditdetail")
            GridControlCard.DataSource = myDS.Tables("Arcreditdetail")

            '--------------------------------------------
            mSql = "Select * From Arcreditsecure  Where Contractno=" & "'" & "XXXBlankXXX" & "' "
            Select Case myDatabasetype
                Case Is = 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case Is = 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case Is = 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            myDS = New DataSet
            myAdapter.Fill(myDS, "Arcreditsecure")
            GridControlSecure.DataSource = myDS.Tables("Arcreditsecure")

            ' Pads the guarantor grid with 24 rows whose four text columns are set to empty
            ' strings, then moves the focus back to the first row.
            For I = 0 To 23
                GridViewSecure.AddNewRow()
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("SecuID"), "")
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secutitle"), "")
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secuname"), "")
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Relations"), "")
            Next
            GridViewSecure.MoveFirst()
            '--------------------------------------------
            mSql = "Select * From Arcreditinterest Where Contractno=" & "'" & "XXXBlankXXX" & "' "
            Select Case myDatabasetype
                Case Is = 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case Is = 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case Is = 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            myDS = New DataSet
            myAdapter.Fill(myDS, "Arcreditinterest")
            GridControlInterest.DataSource = myDS.Tables("Arcreditinterest")

            ' Adds 24 interest rows numbered 0 to 23 in Items, with Interest 0.0 and Itemstart 0,
            ' so each period has a row ready to edit.
            For I = 0 To 23
                GridViewInterest.AddNewRow()
                GridViewInterest.SetFocusedRowCellValue(GridViewInterest.Columns("Items"), I)
                GridViewInterest.SetFocusedRowCellValue(GridViewInterest.Columns("Interest"), 0.0)
                GridViewInterest.SetFocusedRowCellValue(GridViewInterest.Columns("Itemstart"), 0)
            Next
            GridViewInterest.MoveFirst()
            '--------------------------------------------
            myConn.Close()
        Catch ex As Exception
            ' The failure message is in Thai and is followed by the exception text. The connection
            ' is closed whether or not the grids were bound.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล" & " " & "เนื่องจาก" & " " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        ' Returns without saving when both add and edit are denied. This matches the Save button
        ' being disabled in CleckPermission, and it also covers callers other than the button.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        ' The mode comes from the form caption. "A" goes to AddData, and any other value,
        ' including an unrecognized one, goes to EditData.
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

End Class
