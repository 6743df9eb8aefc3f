' Reads the logged-in user's row from the Permission table and disables the Save, Delete, Print
' and Design toolbar buttons that the row denies. It also resets the entry controls to add mode
' and sends saves to AddData or EditData. myDatabasetype (0 Access, 1 SQL Server, 2 MySQL) picks
' the provider classes, and the shared fields myConn, myCmd, mySqldr and myAdapter are rebuilt and
' reopened on each call. ClearText ends by calling SetTemp, which binds an Otherpicture grid with
' two blank rows.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class Frm_other
    Inherits System.Windows.Forms.Form

#Region "Member Variables"
#End Region

#Region "Custom Method"
    Private Sub CleckPermission()
        'CleckPermission (ฟังก์ชั่นตรวจสอบสิทธิการใช้งาน)

        Select Case myDatabasetype
            ' A fresh connection and command are created on each call, so parameters from an
            ' earlier call do not pile up on myCmd.
            Case 0 '0 = ACCESS
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1 '1 = SQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 '2 = MYSQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select


        Dim StrSql As String = ""
        'ประกาศตัวแปร ชื่อ Form
        Dim mFormMame As String = Me.Name

        Try
            With myConn
                ' The connection is closed first because ConnectionString cannot be changed while
                ' the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

            End With

            'อ่านสิทธิการเรียกใช้ Form จากตาราง Permission รหัสผู้ใช้ = UserLogin และ ชื่อไฟล์ Form = Formcode
            StrSql = "Select * From Permission Where Usercode=@Usercode "
            StrSql &= "And Formname=@Formname"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                ' OleDb matches parameters by position, not by name, so these two must stay in the
                ' same order as the placeholders for Access.
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormMame)
                .Connection = myConn
                mySqldr = .ExecuteReader

            End With

            ' Only the first matching row is read. If there is none, HasRows is false and every
            ' button keeps its designer state.
            mySqldr.Read()

            If mySqldr.HasRows = True Then

                'ตัวแปรสิทธิจากตาราง Permission
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper


                ' Save is disabled only when both adding and editing are denied. For example,
                ' Canadd "Y" with Canedit "N" keeps Save enabled.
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
            ' The message is prefixed with mErrorMsg, and the connection is closed so the next
            ' call can reopen it.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
    Private Sub ClearText()
        'ClearText (ฟังก์ชั่นเคลียร์ข้อความ) === เซ็ตค่าเริ่มต้นของคอนโทรล ก่อนที่จะบันทึกเพิ่มใหม่ ========
        mChkLoop = False

        ' The title is built by SetMode with "Add", and SaveData later reads it back through
        ' ChkMode to choose AddData.
        Me.Text = SetMode(mFormtext, "Add")

        TxtOtherID.Text = ""
        TxtOther_code.Text = ""
        TxtOther_part.Text = ""
        TxtOther_brandcode.Text = ""
        TxtOther_brand.Text = ""
        TxtOtherdes1.Text = ""
        TxtOtherdes2.Text = ""
        TxtOtherdes3.Text = ""
        TxtOtherdes4.Text = ""
        TxtOtherdes5.Text = ""
        ' The combos need at least one item, or two for ComboOther_stock, whose default is its
        ' second entry.
        ComboOther_status.SelectedIndex = 0
        TxtRefproduct.Text = ""
        ComboArcardtype.SelectedIndex = 0
        TxtOther_cost.Value = 0
        TxtOther_price.Value = 0
        TxtProfit.Value = 0
        TxtOther_count.Text = ""
        ComboOther_stock.SelectedIndex = 1
        TxtOther_locationcode.Text = ""
        TxtOther_locationdes.Text = ""
        Me.TxtOtherID.Focus()

        ' The old image is disposed before it is cleared so its resources are freed at once.
        If Pictures.Image IsNot Nothing Then
            Pictures.Image.Dispose()
            Pictures.Image = Nothing
        End If
        SetTemp()
        TabControl.SelectedTab = TabPage1
    End Sub
    Private Sub SetTemp()

        mChkLoop = False
        Dim mdataset As DataSet
        Dim x As Integer
        Dim mSqlStr As String

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        mSqlStr = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Fill brings the Otherpicture columns into the dataset even when no row has this
            ' fixed ID. That lets the Picturedes and Picturepath columns be set below.
            mSqlStr = "Select * From Otherpicture Where OtherID ='XXXXBLANKXXX' "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDbCommand(mSqlStr, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlCommand(mSqlStr, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySqlCommand(mSqlStr, myConn)
            End Select

            mdataset = New DataSet
            myAdapter.Fill(mdataset, "Otherpicture")
            GridControl.DataSource = mdataset.Tables("Otherpicture")

            ' The loop adds two picture slots with empty description and path, and MoveFirst puts
            ' focus back on the first row.
            For x = 1 To 2
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Picturedes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Picturepath"), "")
            Next
            GridView.MoveFirst()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' mChkLoop goes back to True in Finally, so it is restored even when the fill fails.
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub
    Private Sub SaveData()
        'SaveData (ฟังก์ชั่นบันทึกข้อมูล) === เรียกใช้ ฟังก์ชั่น AddData ถ้า Mode เป็น " Add "
        'และ EditData ถ้า Mode เป็น " Edit "

        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If

        ' Any mode other than "A" is treated as an edit.
        If ChkMode(Text) = "A" Then
            AddData()
        Else
            EditData()
        End If

    End Sub

#End Region


#Region "ToolStrip Event"
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()

    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

#End Region

End Class
