Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

''' <summary>
''' The login dialog Frm_main shows with ShowDialog(Me). A user code found in Personcode with the
''' password typed sets myUserCode, myUserName and myFormParameterStrA (the name Frm_main shows in
''' UserStatus). Closing it any other way leaves myFormParameterStrA "", and the caller then closes
''' the program.
''' </summary>
Public Class Frm_login

    ''' <summary>
    ''' The shared name is cleared on every load, so a value left there by an earlier form is not
    ''' mistaken for a successful login.
    ''' </summary>
    Private Sub Frm_login_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myFormParameterStrA = ""
    End Sub

    Private Sub CheckLogin()
        ' A blank or all-space user code only puts focus back on the box; no query runs and no
        ' message is shown.
        If Trim(TxtUsercode.Text).Length = 0 Then
            TxtUsercode.Focus()
            Exit Sub
        End If
        ' The value 0 selects OleDb, 1 selects the SQL Server client and 2 selects MySQL; any
        ' other value leaves myConn and myCmd as they were.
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
        Dim mSql As String
        Dim mPassword As String = Nothing
        Dim mUsercode As String = ""
        Dim mUsername As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb fills "?" by position, and the other providers match "@Personcode" to the
            ' parameter added below.
            If myDatabasetype = 0 Then
                mSql = "Select * From Personcode Where Personcode=?"
            Else
                mSql = "Select * From Personcode Where Personcode=@Personcode"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                ' The user code is trimmed before lookup, but the password at the check below is
                ' compared exactly as typed, with no trim.
                .Parameters.AddWithValue("@Personcode", Trim(TxtUsercode.Text))
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read; when no row matches, mPassword stays Nothing,
            ' and the check below then shows the same message as for a wrong password.
            If mySqldr.Read() Then
                mUsercode = mySqldr.Item("Personcode").ToString
                mUsername = mySqldr.Item("Personname").ToString
                mPassword = mySqldr.Item("Personpassword").ToString
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' On a database error the dialog stays open and the shared name stays empty.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try

        If mPassword Is Nothing OrElse mPassword <> TxtPassword.Text Then
            MessageBox.Show("รหัสผู้ใช้หรือรหัสผ่านไม่ถูกต้อง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtPassword.Text = ""
            TxtPassword.Focus()
            Exit Sub
        End If
        myUserCode = mUsercode
        myUserName = mUsername
        ' Frm_main closes the program on an empty name, so a user without one shows the code.
        myFormParameterStrA = If(mUsername <> "", mUsername, mUsercode)
        Me.Close()
    End Sub

    ''' <summary>
    ''' F2 does the same as the Login button and F9 the same as Close.
    ''' </summary>
    Private Sub Frm_login_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                CheckLogin()
            Case Keys.F9
                Me.Close()
        End Select
    End Sub

    Private Sub BtnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLogin.Click
        CheckLogin()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
