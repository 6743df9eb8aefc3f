Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_property
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads this user's Permission row for the form and turns off each toolbar button whose flag
    ''' is "N". The flags it stores in mCanadd, mCanedit and the rest are checked again by SaveData,
    ''' AddData and EditData, so they are still enforced when those routines are reached without the
    ''' buttons.
    ''' </summary>
    Private Sub CleckPermission()

        ' The provider is chosen from myDatabasetype: 0, 1 or 2. With any other value, myConn and
        ' myCmd keep whatever objects they held before.
        Select Case myDatabasetype
            Case 0  'Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1  'SQLServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2  'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mSql As String = ""
        Dim mKey As String

        ' Permission rows are keyed by the form's Name, so renaming the form breaks the lookup.
        mKey = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Usercode and Formname are bound as parameters. They appear in the same order as the
            ' placeholders, so positional binding under OleDb gets the right values.
            mSql = "Select * From Permission Where Usercode=@Usercode "
            mSql = mSql & "And Formname=@Formname"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", mKey)
                mySqldr = .ExecuteReader()
            End With
            ' Read moves onto the first row, if there is one. HasRows is then tested, so a missing
            ' row never reaches the Item calls.
            mySqldr.Read()
            ' When no row exists for this user and form, the flags and buttons are left as they
            ' were.
            If mySqldr.HasRows = True Then
                ' Each flag is upper-cased, so a stored "n" counts as "N". Any other value,
                ' including an empty or null column, leaves the matching button enabled.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper    'รายชื่อข้อมูล -เปิด
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Save is disabled only when both adding and editing are denied, since it serves
                ' both modes.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False

                If mCanopen = "N" Then myConn.Close()
            End If

            myConn.Close()
        Catch ex As Exception
            ' On any failure the message is shown and the buttons stay as they were. Every action
            ' the failed row would have denied stays available.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Clear returns the form to Add mode with empty fields and a fresh picture grid.
    ''' </summary>
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets every input to its starting value and writes the Add mode into the title, which
    ''' SaveData later reads back. It also rebuilds the picture grid through SetTemp. It runs from
    ''' the Clear button, and after a save when myClearText is "Y".
    ''' </summary>
    Private Sub ClearText()

        ' SetMode writes the mode into the title. ChkMode in SaveData reads that title back, so
        ' after this call a Save goes to AddData.
        Me.Text = SetMode(mFormtext, "Add")
        TxtPropertyID.Text = ""
        TxtProperty_code.Text = ""
        TxtProperty_part.Text = ""
        TxtProperty_no.Text = ""
        TxtProperty_page.Text = ""
        TxtProperty_zone.Text = ""
        TxtProperty_province.Text = ""
        TxtProperty_area.Text = ""
        ' The date box takes today's date with no time part.
        TxtProperty_day.Text = Date.Now.Date
        TxtProperty_estprice.Value = 0
        TxtProperty_bank.Text = ""
        ' The bank date also starts at today, in the same way as the property date above.
        TxtProperty_bankday.Text = Date.Now.Date
        TxtBank_estprice.Value = 0
        TxtBank_estdes.Text = ""

        TxtLanddes1.Text = ""
        TxtLanddes2.Text = ""
        TxtLanddes3.Text = ""
        TxtLanddes4.Text = ""
        TxtLanddes5.Text = ""
        TxtLandzone.Text = ""
        TxtLanddes.Text = ""
        TxtOwncode.Text = ""
        TxtOwntitle.Text = ""
        TxtOwnname.Text = ""
        TxtOwnaddr1.Text = ""
        TxtOwnaddr2.Text = ""
        TxtOwntel.Text = ""
        TxtComments.Text = ""
        TxtRefproduct.Text = ""
        ' Index 0 selects the first card type, so the combo must hold at least one item.
        ComboArcardtype.SelectedIndex = 0

        TxtProperty_cost.Value = 0
        TxtProperty_price.Value = 0
        TxtProperty_pricedes.Text = ""


        TxtProfit.Value = 0
        ' New records start on the second stock choice.
        ComboProperty_stock.SelectedIndex = 1

        TxtLatitude.Text = ""
        TxtLongitude.Text = ""
        ' The map browser is hidden until coordinates are shown again.
        WebBrowser.Visible = False

        ' Disposing the old image frees its resources before the reference is dropped.
        If Me.Picture.Image IsNot Nothing Then
            Me.Picture.Image.Dispose()
            Me.Picture.Image = Nothing
        End If

        ' The grid is rebuilt last, so it starts with eight empty slots whatever the previous
        ' record held.
        SetTemp()
        TxtPropertyID.Focus()

        TabControl.SelectedTab = TabPage1

    End Sub

    ''' <summary>
    ''' Binds the picture grid to an empty Propertypicture table and adds eight blank rows for the
    ''' user to fill. AddData and EditData later walk these rows to write the pictures.
    ''' </summary>
    Private Sub SetTemp()

        Dim mDataset As DataSet
        Dim I As Integer
        Dim mSql As String

        ' mChkLoop stays False while the grid is being built; Finally sets it back to True even
        ' when the build fails.
        mChkLoop = False

        ' Only a connection is needed here; the adapter below brings its own command.
        Select Case myDatabasetype
            Case 0  'Access
                myConn = New OleDbConnection
            Case 1  'SQLServer
                myConn = New SqlConnection
            Case 2  'MySQL
                myConn = New MySqlConnection
        End Select

        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' This filter is expected to match no row, so Fill gives an empty table that carries
            ' only the Propertypicture columns for the grid.
            mSql = "Select * From Propertypicture Where PropertyID='XXXXBLANKXXX' "
            Select Case myDatabasetype
                Case 0  'Access
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1  'SQLServer
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2  'MySQL
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select

            mDataset = New DataSet
            ' Fill opens no transaction and returns an empty table, named so that the next line
            ' can find it.
            myAdapter.Fill(mDataset, "Propertypicture")

            ' The grid's columns come from this table, so the names Picturedes and Picturepath
            ' used below must exist in Propertypicture.
            GridControl.DataSource = mDataset.Tables("Propertypicture")

            ' Eight blank rows give the user eight picture slots to fill in.
            For I = 1 To 8
                GridView.AddNewRow()
                ' A blank Picturedes makes the save loops skip this slot until the user types a
                ' description.
                GridView.SetFocusedRowCellValue(GridView.Columns("Picturedes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Picturepath"), "")
            Next I

            ' Focus returns to the first slot so entry starts at the top.
            GridView.MoveFirst()

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            mChkLoop = True
            myConn.Close()


        End Try

    End Sub

    ''' <summary>
    ''' Save passes to SaveData, which picks insert or update from the mode in the title.
    ''' </summary>
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()

        ' The same check as the Save button, so a call that does not come from the button is also
        ' refused.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub

        ' The mode is read back from the title that SetMode wrote; ClearText puts the form in Add
        ' mode.
        If ChkMode(Me.Text) = "A" Then
            ' Add mode comes from ClearText or the form's initial title.
            AddData()
        Else
            ' Any mode other than "A" is treated as an edit of the ID in TxtPropertyID.
            EditData()
        End If

    End Sub

    ''' <summary>
    ''' Inserts one Property row from the form, then one Propertypicture row for each grid slot that
    ''' has a description, then an audit entry with action "A". All three run in one transaction on
    ''' one connection.
    ''' </summary>
    Private Sub AddData()

        Dim mSql As String
        ' Declared here because the Catch clause below names this variable instead of declaring
        ' its own.
        Dim Ex As Exception
        Dim I As Integer

        ' This check is repeated inside AddData because SaveData only refuses when both rights are
        ' "N". A user with edit rights but mCanadd = "N" gets past SaveData and is stopped here
        ' without a message.
        If mCanadd = "N" Then Exit Sub

        ' An ID made only of spaces counts as blank.
        If Trim(TxtPropertyID.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Nothing reaches the database unless the user answers Yes.
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Select Case myDatabasetype
            Case 0  'Access
                ' A fresh connection and command are made for each save. The parameters of one
                ' save therefore cannot leak into the next through a reused object.
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1  'SQLServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2  'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The property row, its picture rows and the audit log share this one transaction, so
            ' a failure at any step leaves none of them saved.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The Values list built below must follow this column order one for one. A column
            ' added here needs its value added at the same position.
            mSql = "Insert Into Property(PropertyID,Property_code,Property_part,Property_no,Property_page,Property_zone,Property_province,"
            mSql = mSql & " Property_area,Property_day,Property_estprice,Property_bank,Property_bankday,Bank_estprice,Bank_estdes,Landdes1,Landdes2,"
            mSql = mSql & " Landdes3,Landdes4,Landdes5,Landzone,Landdes,Owncode,Owntitle,Ownname,Ownaddr1,Ownaddr2,Owntel,Comments,Refproduct,"
            mSql = mSql & " Arcardtype,Property_cost,Property_price,Property_pricedes,Profit,Property_stock,Latitude,Longitude)"
            mSql = mSql & " Values (@PropertyID,"
            mSql = mSql & "@Property_code,"
            mSql = mSql & "@Property_part,"
            mSql = mSql & "@Property_no,"
            mSql = mSql & "@Property_page,"
            mSql = mSql & "@Property_zone,"
            mSql = mSql & "@Property_province,"
            mSql = mSql & "@Property_area,"
            mSql = mSql & "@Property_day,"
            ' The numeric box value is written into the SQL text as its string form rather than
            ' bound. That is why no parameter for Property_estprice appears below.
            mSql = mSql & "" & TxtProperty_estprice.Value & ","
            mSql = mSql & "@Property_bank,"
            mSql = mSql & "@Property_bankday,"
            mSql = mSql & "" & TxtBank_estprice.Value & ","
            mSql = mSql & "@Bank_estdes,"
            mSql = mSql & "@Landdes1,"
            mSql = mSql & "@Landdes2,"
            mSql = mSql & "@Landdes3,"
            mSql = mSql & "@Landdes4,"
            mSql = mSql & "@Landdes5,"
            mSql = mSql & "@Landzone,"
            mSql = mSql & "@Landdes,"
            mSql = mSql & "@Owncode,"
            mSql = mSql & "@Owntitle,"
            mSql = mSql & "@Ownname,"
            mSql = mSql & "@Ownaddr1,"
            mSql = mSql & "@Ownaddr2,"
            mSql = mSql & "@Owntel,"
            mSql = mSql & "@Comments,"
            mSql = mSql & "@Refproduct,"
            mSql = mSql & "@Arcardtype,"
            mSql = mSql & "" & TxtProperty_cost.Value & ","
            mSql = mSql & "" & TxtProperty_price.Value & ","
            mSql = mSql & "@Property_pricedes,"

            ' Profit is taken as shown in its box; nothing here works it out from cost and price.
            mSql = mSql & "" & TxtProfit.Value & ","
            mSql = mSql & "@Property_stock,"
            mSql = mSql & "@Latitude,"
            mSql = mSql & "@Longitude)"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                ' OleDb binds parameters by position, not by name, so for Access these must be
                ' added in the order the placeholders appear in the SQL; the values written
                ' straight into the text take no slot.
                .Parameters.Clear()
                .Parameters.AddWithValue("@PropertyID", TxtPropertyID.Text)
                .Parameters.AddWithValue("@Property_code", TxtProperty_code.Text)
                .Parameters.AddWithValue("@Property_part", TxtProperty_part.Text)
                .Parameters.AddWithValue("@Property_no", TxtProperty_no.Text)
                .Parameters.AddWithValue("@Property_page", TxtProperty_page.Text)
                .Parameters.AddWithValue("@Property_zone", TxtProperty_zone.Text)
                .Parameters.AddWithValue("@Property_province", TxtProperty_province.Text)
                .Parameters.AddWithValue("@Property_area", TxtProperty_area.Text)
                ' The date is bound as the box's text, which ClearText fills with today's date.
                ' How that text is turned into a date is left to the database.
                .Parameters.AddWithValue("@Property_day", TxtProperty_day.Text)
                .Parameters.AddWithValue("@Property_bank", TxtProperty_bank.Text)
                .Parameters.AddWithValue("@Property_bankday", TxtProperty_bankday.Text)
                .Parameters.AddWithValue("@Bank_estdes", TxtBank_estdes.Text)
                .Parameters.AddWithValue("@Landdes1", TxtLanddes1.Text)
                .Parameters.AddWithValue("@Landdes2", TxtLanddes2.Text)
                .Parameters.AddWithValue("@Landdes3", TxtLanddes3.Text)
                .Parameters.AddWithValue("@Landdes4", TxtLanddes4.Text)
                .Parameters.AddWithValue("@Landdes5", TxtLanddes5.Text)
                .Parameters.AddWithValue("@Landzone", TxtLandzone.Text)
                .Parameters.AddWithValue("@Landdes", TxtLanddes.Text)
                .Parameters.AddWithValue("@Owncode", TxtOwncode.Text)
                .Parameters.AddWithValue("@Owntitle", TxtOwntitle.Text)
                .Parameters.AddWithValue("@Ownname", TxtOwnname.Text)
                .Parameters.AddWithValue("@Ownaddr1", TxtOwnaddr1.Text)
                .Parameters.AddWithValue("@Ownaddr2", TxtOwnaddr2.Text)
                .Parameters.AddWithValue("@Owntel", TxtOwntel.Text)
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Refproduct", TxtRefproduct.Text)
                ' Only the first character of the combo text is stored, so each item's text must
                ' begin with its code letter.
                .Parameters.AddWithValue("@Arcardtype", Mid(ComboArcardtype.Text, 1, 1))
                .Parameters.AddWithValue("@Property_pricedes", TxtProperty_pricedes.Text)
                ' The stock code is taken from the combo's first character, the same way as the
                ' card type.
                .Parameters.AddWithValue("@Property_stock", Mid(ComboProperty_stock.Text, 1, 1))
                .Parameters.AddWithValue("@Latitude", TxtLatitude.Text)
                .Parameters.AddWithValue("@Longitude", TxtLongitude.Text)
                .ExecuteNonQuery()
            End With

            'บันทึกรูปภาพ
            GridView.MoveFirst()
            ' Each row is read through GetFocusedRowCellValue, so the MoveFirst before the loop
            ' and the MoveNext at its end keep the focused row in step with I.
            For I = 0 To GridView.RowCount - 1
                ' Only a row with a description is saved; a row with a path but no description is
                ' dropped.
                If Convert.ToString(GridView.GetFocusedRowCellValue("Picturedes")) <> "" Then
                    ' Item is written into the SQL text, while the description and path are bound.
                    mSql = "Insert Into Propertypicture(PropertyID,Item,Picturedes,Picturepath)"
                    mSql = mSql & " Values (@PropertyID,"
                    ' Item is the slot position, not a running count, so skipped rows leave gaps:
                    ' descriptions only in rows 1 and 3 are saved as Items 1 and 3.
                    mSql = mSql & "" & (I + 1) & ","
                    mSql = mSql & "@Picturedes,"
                    mSql = mSql & "@Picturepath)"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@PropertyID", TxtPropertyID.Text)
                        ' Appending "" turns a cell that holds Nothing into an empty string before
                        ' it is bound.
                        .Parameters.AddWithValue("@Picturedes", GridView.GetFocusedRowCellValue("Picturedes") & "")
                        .Parameters.AddWithValue("@Picturepath", GridView.GetFocusedRowCellValue("Picturepath") & "")
                        .ExecuteNonQuery()
                    End With

                End If
                ' MoveNext runs for every row, saved or skipped, so the focused row always matches
                ' I+1.
                GridView.MoveNext()
            Next I
            ' Focus goes back to the first slot, leaving the grid as the user last saw it at the
            ' top.
            GridView.MoveFirst()

            ' The log routine reuses myCmd, so this insert's parameters are cleared first.
            myCmd.Parameters.Clear()

            Select Case myDatabasetype
                Case 0  'Access
                    ' The log gets the title (which carries the mode), the form name, the ID and
                    ' action "A". It uses the same connection, command and transaction, so it is
                    ' part of the commit below.
                    Call SaveLogAccess(Me.Text, Me.Name, TxtPropertyID.Text, "A", "", myConn, myCmd, myTr)
                Case 1  'SQLServer
                    Call SaveLogSQLServer(Me.Text, Me.Name, TxtPropertyID.Text, "A", "", myConn, myCmd, myTr)
                Case 2  'MySQL
                    Call SaveLogMySQL(Me.Text, Me.Name, TxtPropertyID.Text, "A", "", myConn, myCmd, myTr)
            End Select


            ' Commit comes only after the log is written, so no record is kept without its log
            ' entry.
            myTr.Commit()
            ' The connection is closed before ClearText runs. ClearText then opens its own
            ' connection in SetTemp.
            myConn.Close()

            ' Unless myClearText is "Y", the saved values stay on screen after the commit.
            If myClearText = "Y" Then ClearText()

        Catch Ex
            MessageBox.Show(mErrorMsg & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback can itself throw, such as when the failure came before BeginTransaction;
            ' that error is dropped so the first message is the one shown.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Updates an existing Property row and then replaces all of its picture rows with the grid's
    ''' current slots. It writes an audit entry with action "E". The existence check runs before the
    ''' transaction; the update, the picture rewrite and the log share one transaction.
    ''' </summary>
    Private Sub EditData()

        Dim mSql As String
        Dim I As Integer

        ' The same per-action check as in AddData: a user with add rights but mCanedit = "N" is
        ' stopped here without a message.
        If mCanedit = "N" Then Exit Sub

        If Trim(TxtPropertyID.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Select Case myDatabasetype
            Case 0  'Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1  'SQLServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2  'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' This read only confirms that the ID exists; none of its values are used.
            mSql = "Select * From Property Where PropertyID=@PropertyID "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@PropertyID", TxtPropertyID.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' When the ID is not found the routine leaves here. The Finally block still runs and
            ' returns the title to Add mode, so the next Save becomes an insert.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader is closed before the transaction starts, so the connection is free for
            ' the commands that follow on it.
            mySqldr.Close()

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' PropertyID is only used in the Where clause, so the key itself is never changed by
            ' an edit.
            mSql = "Update Property Set Property_code=@Property_code,Property_part=@Property_part,Property_no=@Property_no,"
            mSql = mSql & " Property_page=@Property_page,Property_zone=@Property_zone,Property_province=@Property_province,"
            mSql = mSql & " Property_area=@Property_area,Property_day=@Property_day,Property_estprice=@Property_estprice,"
            mSql = mSql & " Property_bank=@Property_bank,Property_bankday=@Property_bankday,Bank_estprice=@Bank_estprice,"
            mSql = mSql & " Bank_estdes=@Bank_estdes,Landdes1=@Landdes1,Landdes2=@Landdes2,Landdes3=@Landdes3,Landdes4=@Landdes4,"
            mSql = mSql & " Landdes5=@Landdes5,Landzone=@Landzone,Landdes=@Landdes,Owncode=@Owncode,Owntitle=@Owntitle,"
            mSql = mSql & " Ownname=@Ownname,Ownaddr1=@Ownaddr1,Ownaddr2=@Ownaddr2,Owntel=@Owntel,Comments=@Comments,"
            mSql = mSql & " Refproduct=@Refproduct,Arcardtype=@Arcardtype,Property_cost=@Property_cost,"
            mSql = mSql & " Property_price=@Property_price,Property_pricedes=@Property_pricedes,Profit=@Profit,"
            mSql = mSql & " Property_stock=@Property_stock,Latitude=@Latitude,Longitude=@Longitude"
            mSql = mSql & " Where PropertyID=@PropertyID"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                ' The parameters follow the placeholder order of the SQL, with @PropertyID last
                ' because it appears last, in the Where clause. That order is what OleDb's
                ' positional binding needs for Access.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Property_code", TxtProperty_code.Text)
                .Parameters.AddWithValue("@Property_part", TxtProperty_part.Text)
                .Parameters.AddWithValue("@Property_no", TxtProperty_no.Text)
                .Parameters.AddWithValue("@Property_page", TxtProperty_page.Text)
                .Parameters.AddWithValue("@Property_zone", TxtProperty_zone.Text)
                .Parameters.AddWithValue("@Property_province", TxtProperty_province.Text)
                .Parameters.AddWithValue("@Property_area", TxtProperty_area.Text)
                .Parameters.AddWithValue("@Property_day", TxtProperty_day.Text)
                ' Unlike the insert, the numeric values are bound as parameters here, so they keep
                ' their box values without going through SQL text.
                .Parameters.AddWithValue("@Property_estprice", TxtProperty_estprice.Value)
                .Parameters.AddWithValue("@Property_bank", TxtProperty_bank.Text)
                .Parameters.AddWithValue("@Property_bankday", TxtProperty_bankday.Text)
                .Parameters.AddWithValue("@Bank_estprice", TxtBank_estprice.Value)
                .Parameters.AddWithValue("@Bank_estdes", TxtBank_estdes.Text)
                .Parameters.AddWithValue("@Landdes1", TxtLanddes1.Text)
                .Parameters.AddWithValue("@Landdes2", TxtLanddes2.Text)
                .Parameters.AddWithValue("@Landdes3", TxtLanddes3.Text)
                .Parameters.AddWithValue("@Landdes4", TxtLanddes4.Text)
                .Parameters.AddWithValue("@Landdes5", TxtLanddes5.Text)
                .Parameters.AddWithValue("@Landzone", TxtLandzone.Text)
                .Parameters.AddWithValue("@Landdes", TxtLanddes.Text)
                .Parameters.AddWithValue("@Owncode", TxtOwncode.Text)
                .Parameters.AddWithValue("@Owntitle", TxtOwntitle.Text)
                .Parameters.AddWithValue("@Ownname", TxtOwnname.Text)
                .Parameters.AddWithValue("@Ownaddr1", TxtOwnaddr1.Text)
                .Parameters.AddWithValue("@Ownaddr2", TxtOwnaddr2.Text)
                .Parameters.AddWithValue("@Owntel", TxtOwntel.Text)
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Refproduct", TxtRefproduct.Text)
                .Parameters.AddWithValue("@Arcardtype", Mid(ComboArcardtype.Text, 1, 1))
                .Parameters.AddWithValue("@Property_cost", TxtProperty_cost.Value)
                .Parameters.AddWithValue("@Property_price", TxtProperty_price.Value)
                .Parameters.AddWithValue("@Property_pricedes", TxtProperty_pricedes.Text)
                .Parameters.AddWithValue("@Profit", TxtProfit.Value)
                .Parameters.AddWithValue("@Property_stock", Mid(ComboProperty_stock.Text, 1, 1))
                .Parameters.AddWithValue("@Latitude", TxtLatitude.Text)
                .Parameters.AddWithValue("@Longitude", TxtLongitude.Text)
                .Parameters.AddWithValue("@PropertyID", TxtPropertyID.Text)
                .ExecuteNonQuery()
            End With

            ' All existing pictures for the ID are deleted and the grid is written back in full. A
            ' slot whose description was cleared therefore disappears from the database. Because
            ' the delete is inside the transaction, a failed insert below also restores the old
            ' rows.
            mSql = "Delete From Propertypicture Where PropertyID=@PropertyID"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@PropertyID", TxtPropertyID.Text)
                .ExecuteNonQuery()
            End With

            GridView.MoveFirst()
            For I = 0 To GridView.RowCount - 1
                ' The same rule as in AddData: only rows with a description are written, and each
                ' keeps its slot number as Item.
                If Convert.ToString(GridView.GetFocusedRowCellValue("Picturedes")) <> "" Then
                    mSql = "Insert Into Propertypicture(PropertyID,Item,Picturedes,Picturepath)"
                    mSql = mSql & " Values (@PropertyID,@Item,@Picturedes,@Picturepath)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@PropertyID", TxtPropertyID.Text)
                        ' Here Item is bound as a parameter rather than written into the text. The
                        ' stored value is still I+1, so rows 1 and 4 give Items 1 and 4.
                        .Parameters.AddWithValue("@Item", I + 1)
                        .Parameters.AddWithValue("@Picturedes", GridView.GetFocusedRowCellValue("Picturedes") & "")
                        .Parameters.AddWithValue("@Picturepath", GridView.GetFocusedRowCellValue("Picturepath") & "")
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next I
            GridView.MoveFirst()

            ' The parameters are cleared because the log routine reuses myCmd.
            myCmd.Parameters.Clear()

            Select Case myDatabasetype
                Case 0  'Access
                    ' The action code "E" marks this log entry as an edit. Otherwise it is built
                    ' in the same way as the insert log.
                    Call SaveLogAccess(Me.Text, Me.Name, TxtPropertyID.Text, "E", "", myConn, myCmd, myTr)
                Case 1  'SQLServer
                    Call SaveLogSQLServer(Me.Text, Me.Name, TxtPropertyID.Text, "E", "", myConn, myCmd, myTr)
                Case 2  'MySQL
                    Call SaveLogMySQL(Me.Text, Me.Name, TxtPropertyID.Text, "E", "", myConn, myCmd, myTr)
            End Select

            ' Commit follows the log write, so an update is never kept without its audit entry.
            myTr.Commit()
            myConn.Close()

            ' When myClearText is not "Y", the edited values stay on screen.
            If myClearText = "Y" Then ClearText()

        Catch Ex As Exception
            ' Rollback undoes the update, the picture delete and any inserts done so far. Its own
            ' failure is ignored so that this message stays the one shown.
            MessageBox.Show(mErrorMsg & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' The title returns to Add mode after success, failure or a missing ID alike. A
            ' further Save on the same screen then goes through AddData with the same ID.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub

End Class
