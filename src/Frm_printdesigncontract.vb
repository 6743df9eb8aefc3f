' Opens the report designer on a contract template filled with contract header rows. On load,
' captions and messages come from a per-form language file, and the hidden contract-type label is
' kept across that step. DesignReport runs from the Design button or F6. It opens a new connection
' of the configured database kind and reads every row of one of two header tables, chosen by
' contract type. It then passes the DataSet to the designer with the template picked by the radio
' buttons. Keyboard handling lets Enter and the arrow keys move focus, and F9 closes the form.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.IO
Imports Stimulsoft.Report
Imports Stimulsoft.Base.Drawing
Imports System.Data.OleDb
Imports System.Data.SqlClient


Public Class Frm_printdesigncontract

    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    ''' <summary>
    ''' DesignReport checks mCandesign, and a value of "N" makes it return before any connection is
    ''' made.
    ''' </summary>
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' These Thai defaults are used unless SetLanguage finds MSG lines with the codes WAN1, WAN2,
    ''' DUP, NFD or ERR. mErrorMsg is put in front of the exception text when DesignReport fails.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    Private Sub Frm_printdesigncontract_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mCardtype As String = LbCardtype.Text
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        ' The hidden LbCardtype sits in GroupBox, so the language file holds it as an RBT line and
        ' SetLanguage writes that text over the contract type the caller set; it is put back.
        LbCardtype.Text = mCardtype
        mFormtext = Me.Text
    End Sub
    Private Sub SetLanguage()
        ' The file is named after the form and sits in a Language folder under the application
        ' folder, and if it is missing all defaults stay.
        Dim mFileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        Dim mRecord As String
        Dim mStrTextArr() As String
        Dim mTag As String

        If Not (File.Exists(mFileName)) Then
            Exit Sub
        End If

        Using mStream As StreamReader = File.OpenText(mFileName)
            mRecord = mStream.ReadLine()
            Do While Not (mRecord Is Nothing)
                ' Each record is comma-separated, and its first field is a tag that decides which
                ' helper gets the whole array.
                mStrTextArr = Split(mRecord, ",")
                mTag = Trim(mStrTextArr(0))
                If mTag = "LAB" Or mTag = "BTN" Or mTag = "CHB" Or mTag = "TOT" Or mTag = "GRB" Or mTag = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mStrTextArr)
                End If
                If mTag = "RBT" Then
                    ShowLangRadio(Me, TabControl, mStrTextArr)
                End If
                If mTag = "CMB" Then
                    ShowLangCombo(Me, TabControl, mStrTextArr)
                End If
                If mTag = "FRM" Then
                    ShowLangForm(Me, mStrTextArr)
                End If
                If mTag = "TST" Or mTag = "TSP" Then
                    ShowLangToolStrip(Me, mStrTextArr)
                End If
                If mTag = "MSG" Then
                    If mStrTextArr(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(mStrTextArr(1), mStrTextArr)
                    If mStrTextArr(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(mStrTextArr(1), mStrTextArr)
                    If mStrTextArr(1) = "DUP" Then mDupMsg = ShowLangMSG(mStrTextArr(1), mStrTextArr)
                    If mStrTextArr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mStrTextArr(1), mStrTextArr)
                    If mStrTextArr(1) = "ERR" Then mErrorMsg = ShowLangMSG(mStrTextArr(1), mStrTextArr)
                End If
                mRecord = mStream.ReadLine()
                ' At end of file Trim turns Nothing into an empty string, so this ends the loop,
                ' but a blank line also stops reading and any lines after it are ignored.
                If Trim(mRecord).Length = 0 Then Exit Do
            Loop
            mStream.Close()
        End Using
    End Sub

    Private Sub Frm_printdesigncontract_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim f As Frm_language

        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter and Down act like Tab and Up like Shift+Tab, so the user can move through
                ' the controls with these keys.
                SendKeys.SendWait("{Tab}")
            Case Keys.Down
                SendKeys.SendWait("{Tab}")
            Case Keys.Up
                SendKeys.SendWait("+{Tab}")
            Case Keys.F6
                DesignReport()
            Case Keys.F9
                Me.Close()
            Case Keys.F12
                Me.Text = SwitchMode(Me.Text)
        End Select
        ' Ctrl+L opens the language editor for this form, passing the form name through the shared
        ' myFormParameterStrA, except when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                f = New Frm_language
                f.Location = New Point(129, 101)
                f.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_printdesigncontract_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' This drops the Enter character after KeyDown has already turned it into a Tab, so no
        ' control also gets the keystroke.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDesign.Click
        DesignReport()
    End Sub

    Private Sub DesignReport()
        If mCandesign = "N" Then Exit Sub

        ' Values 0, 1 and 2 select OleDb, SQL Server and MySQL, and the shared myConn is replaced
        ' on every call.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim report As New StiReport
        Dim ds As DataSet
        Dim row As DataRow
        Dim mReportfile As String
        Dim mSelectstr As String = ""

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            ' A contract type of "1" reads Arcardhead and any other value reads Arcredithead, with
            ' both sorted by Contractno.
            If LbCardtype.Text = "1" Then
                mSelectstr = "Select * From Arcardhead  "
            Else
                mSelectstr = "Select * From Arcredithead  "
            End If

            mSelectstr = mSelectstr & " Order By Contractno"

            If RadioButton1.Checked = True Then mReportfile = myReportPath & "\Rep_contract1.mrt"
            If RadioButton2.Checked = True Then mReportfile = myReportPath & "\Rep_contract2.mrt"
            If RadioButton3.Checked = True Then mReportfile = myReportPath & "\Rep_contract3.mrt"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSelectstr, CType(myConn, OleDbConnection))
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSelectstr, CType(myConn, SqlConnection))
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSelectstr, CType(myConn, MySqlConnection))
            End Select

            ds = New DataSet
            ' The rows are always stored under the table name "Arcardhead", even when Arcredithead
            ' was queried, so a template can use that one name for both contract types.
            myAdapter.Fill(ds, "Arcardhead")

            report.ScriptLanguage = StiReportLanguageType.VB

            report.Load(mReportfile)
            report.RegData(ds)
            report.Design()

        Catch ex As Exception
            ' Failures in connecting, querying or loading the template end up here, and the
            ' designer is not opened.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            ' The cursor is reset and the shared connection closed whether or not the designer
            ' opened.
            myConn.Close()
        End Try

    End Sub
End Class
