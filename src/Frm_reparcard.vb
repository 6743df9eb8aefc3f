' Sets up and runs a report-selection form. On load it writes the form's language file, applies
' the translated texts and combo entries, reads the current user's permission row to enable or
' disable printing and design, and then resets every filter control. Keyboard shortcuts and
' toolbar buttons send the user to ClearText, to PrintData with "P" or "D", or close the form. The
' seek buttons open lookup dialogs that return a code through the shared myFormParameterStrA,
' which is copied into the start or end code box. Database work uses the shared myConn, myCmd and
' mySqldr objects, chosen by myDatabasetype and opened with myStrConn.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.IO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_reparcard
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboCardstatus3 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtDay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtYear As System.Windows.Forms.TextBox
    Friend WithEvents LbYear As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton23 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton22 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton21 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton19 As System.Windows.Forms.RadioButton
    Friend WithEvents LbDay As System.Windows.Forms.Label
    Friend WithEvents LbStatus3 As System.Windows.Forms.Label
    Friend WithEvents RadioButton25 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton24 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton26 As System.Windows.Forms.RadioButton
    Friend WithEvents LbTaxcalctype As System.Windows.Forms.Label
    Friend WithEvents ComboTaxcalctype As System.Windows.Forms.ComboBox
    Friend WithEvents LbTaxcalctype2 As System.Windows.Forms.Label
    Friend WithEvents ComboTaxcalctype2 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton27 As System.Windows.Forms.RadioButton

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each permission flag starts as "Y", so all actions stay enabled when no Permission row
    ''' exists or the query fails.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Holds the window title captured in Load after SetLanguage, so it is the translated title and
    ''' not the designer text.
    ''' </summary>
    Dim mFormtext As String = ""
    Dim mDes As String
    ''' <summary>
    ''' These default texts are replaced by MSG lines of the language file with the keys ERR, WAN
    ''' and NFD. mErrorMsg is put in front of exception messages.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is only disposed on an explicit Dispose, not when called from finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub Frm_reparcard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters. Translation runs before the title is captured, the permission check needs
        ' the toolbar buttons, and ClearText comes last because it selects index 0 in combos that
        ' SetLanguage has just refilled.
        Call CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub

    Private Sub SetLanguage()
        Dim mFile As String
        Dim fileReader As System.IO.StreamReader
        Dim mRead As String
        Dim mCode As String
        Dim mField() As String

        ' The file is StartupPath\Language\ plus the form's Name plus ".ns". If it is missing, the
        ' method returns before any combo is cleared, so the combos keep their designer items.
        mFile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If File.Exists(mFile) = False Then
            Exit Sub
        End If
        fileReader = File.OpenText(mFile)
        Try
            ' Every combo is emptied before any line is read, so afterwards each list holds only
            ' what the CMB handlers add. ClearText's SelectedIndex = 0 throws if a list ends up
            ' empty.
            ComboStgroup.Items.Clear()
            ComboArtype.Items.Clear()
            ComboCardstatus.Items.Clear()

            ComboStgroup2.Items.Clear()
            ComboArtype2.Items.Clear()
            ComboCardstatus2.Items.Clear()
            ComboCardstatus3.Items.Clear()
            ComboTaxcalctype.Items.Clear()
            ComboTaxcalctype2.Items.Clear()

            mRead = fileReader.ReadLine
            Do While Not (mRead Is Nothing)
                ' Each line is comma-separated, and field 0 is a record code. For a MSG line such
                ' as "MSG,WAN,...", field 1 picks which message is replaced, so a MSG line needs
                ' at least two fields.
                mField = Split(mRead, ",")
                mCode = Trim(mField(0))

                If mCode = "LAB" Or mCode = "BTN" Or mCode = "CHB" Or mCode = "TOT" Or mCode = "GRB" Or mCode = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, mField)
                End If
                If mCode = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, mField)
                End If
                If mCode = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mField)
                End If
                If mCode = "FRM" Then
                    Call ShowLangForm(Me, mField)
                End If
                If mCode = "TST" Or mCode = "TSP" Then
                    Call ShowLangToolStrip(Me, mField)
                End If
                If mCode = "MSG" Then
                    If mField(1) = "WAN" Then mWarningMsg = ShowLangMSG(mField(1), mField)
                    If mField(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mField(1), mField)
                    If mField(1) = "ERR" Then mErrorMsg = ShowLangMSG(mField(1), mField)
                End If
                mRead = fileReader.ReadLine
                ' Reading stops at the first blank or whitespace-only line, and any lines after it
                ' are ignored. At end of file ReadLine gives Nothing, and VB's Trim turns that
                ' into "", so the same test ends the loop.
                If Trim(mRead).Length = 0 Then
                    Exit Do
                End If
            Loop
            fileReader.Close()
        Finally
            ' The Finally block releases the reader even when a handler throws. The exception
            ' still rises to the Load handler.
            If (fileReader IsNot Nothing) Then
                fileReader.Dispose()
            End If
        End Try
    End Sub

    Private Sub CleckPermission()
        ' Selects the provider objects by myDatabasetype: 0 uses OleDb, 1 uses SQL Server and 2
        ' uses MySQL. Any other value leaves whatever objects myConn and myCmd already held.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSql As String = ""
        Dim mFormname As String = Me.Name
        Dim mUserMark As String = "@Usercode"
        Dim mFormMark As String = "@Formname"
        ' OleDb binds "?" markers by position and ignores parameter names, so the user code must
        ' be added before the form name.
        If myDatabasetype = 0 Then
            mUserMark = "?"
            mFormMark = "?"
        End If
        Try
            With myConn
                ' The connection is closed first because its ConnectionString cannot be changed
                ' while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Permission Where Usercode=" & mUserMark & " "
            mSql = mSql & "And Formname=" & mFormMark

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                ' The parameter is typed as Object and set late-bound, so the same code works with
                ' every provider's parameter class.
                Dim mParam As Object = .CreateParameter()
                mParam.ParameterName = "@Usercode"
                ' Concatenating with "" turns a Nothing user code into an empty string, so the
                ' parameter never carries a null value.
                mParam.Value = "" & myUserCode
                .Parameters.Add(mParam)
                mParam = .CreateParameter()
                mParam.ParameterName = "@Formname"
                mParam.Value = mFormname
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. When no row matches, the flags keep their "Y"
            ' defaults.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' The values are upper-cased, so "n" also disables. Any other value, including an
                ' empty one, leaves the button enabled.
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False

                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any connection or query error is shown with the translated error prefix, and the
            ' form carries on with the default permissions.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_reparcard_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab to move back.
        ' SendWait returns only after the keystroke has been processed.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then ' Down
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then ' Up
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        End If
        ' F5 and F6 do the same as the Print and Design toolbar buttons.
        If e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        End If

        If e.KeyCode = Keys.F9 Then Me.Close()

        ' F12 replaces the title with whatever SwitchMode returns for the current title.
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        ' Ctrl+L opens the language editor for this form, passing the form name through
        ' myFormParameterStrA. It is skipped when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim mShow As New Frm_language
            mShow.Location = New Point(129, 101)
            mShow.ShowDialog()
        End If
    End Sub


    Private Sub Frm_reparcard_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled, after KeyDown has already moved focus, so it is
        ' not passed on to the focused control.
        If e.KeyChar = Chr(Keys.Enter) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        ' Puts both tabs back into date-range mode, which shows the date pickers and hides the
        ' code boxes, seek buttons and group, type and tax-calculation combos. For example, in
        ' 2024 the year box gets "2024" and both dates get today.
        TxtYear.Visible = True
        TxtYear.Text = Year(Date.Now.Date)
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False

        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now
        ' This box is hidden just above, so focus comes from the RadioButton1.Focus call at the
        ' end.
        TxtCode1.Focus()
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboStgroup.Visible = False
        ComboTaxcalctype.Visible = False
        ' Index 0 is selected in each combo, including hidden ones, so every combo needs at least
        ' one item here.
        ComboStgroup.SelectedIndex = 0
        ComboArtype.SelectedIndex = 0
        ComboCardstatus.SelectedIndex = 0
        ComboTaxcalctype.SelectedIndex = 0

        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbType.Visible = False
        LbContractno.Visible = False
        LbTaxcalctype.Visible = False

        TxtCode12.Visible = False
        TxtCode12.Text = ""
        TxtCode22.Visible = False
        TxtCode22.Text = ""
        LbBeginday2.Visible = True
        LbEndday2.Visible = True
        LbBegincode2.Visible = False
        LbEndcode2.Visible = False

        BtnSeek12.Visible = False
        BtnSeek22.Visible = False
        Txtdaybegin2.Visible = True
        Txtdaybegin2.DateTime = Date.Now
        Txtdayend2.Visible = True
        Txtdayend2.DateTime = Date.Now
        TxtCode12.Focus()
        ComboArtype2.Visible = True
        ComboCardstatus2.Visible = True
        ComboStgroup2.Visible = False
        ComboTaxcalctype2.Visible = False
        ComboStgroup2.SelectedIndex = 0
        ComboArtype2.SelectedIndex = 0
        ComboCardstatus2.SelectedIndex = 0
        ComboTaxcalctype2.SelectedIndex = 0

        LbBegincode2.Visible = False
        LbEndcode2.Visible = False
        LbType2.Visible = False
        LbContractno2.Visible = False
        LbTaxcalctype2.Visible = False

        TxtYear.Visible = True
        TxtYear.Text = Year(Date.Now.Date)
        LbYear.Visible = True
        LbDay.Visible = False
        TxtDay.Visible = False
        TxtDay.DateTime = Date.Now
        ComboCardstatus3.Visible = False
        ComboCardstatus3.SelectedIndex = 0
        LbStatus3.Visible = False

        ' The default option is checked in each option group, and the first tab is shown again.
        RadioButton1.Checked = True
        RadioButton10.Checked = True
        RadioButton19.Checked = True
        RadioButton1.Focus()
        TabControl.SelectedTab = TabPage1
    End Sub

    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        ' The lookup dialog depends on the checked option: 3 opens the history lookup, 5 the card
        ' lookup, 7 or 8 the person-code lookup and 9 the zone lookup. Each dialog is modal.
        If RadioButton3.Checked = True Then
            Dim mShow As New Frm_seekarhistory
            mShow.Location = New Point(129, 101)
            mShow.ShowDialog(Me)
        End If
        If RadioButton5.Checked = True Then
            Dim mShow As New Frm_seekarcard
            mShow.Location = New Point(129, 101)
            mShow.ShowDialog(Me)
        End If
        If RadioButton7.Checked = True Or RadioButton8.Checked = True Then
            Dim mShow As New Frm_seekpersoncode
            mShow.Location = New Point(129, 101)
            mShow.ShowDialog(Me)
        End If
        If RadioButton9.Checked = True Then
            Dim mShow As New Frm_seekzonecode
            mShow.Location = New Point(129, 101)
            mShow.ShowDialog(Me)
        End If
        ' myFormParameterStrA is not reset before the dialogs, so whatever it last held is copied
        ' when no dialog changes it. A blank value leaves the box untouched.
        If Trim(myFormParameterStrA).Length > 0 Then
            TxtCode1.Text = myFormParameterStrA
        End If
    End Sub

    Private Sub BtnSeek2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek2.Click
        ' This has the same options as BtnSeek1 except option 5, which opens no dialog for the end
        ' code.
        If RadioButton3.Checked = True Then
            Dim mShow As New Frm_seekarhistory
            mShow.Location = New Point(129, 101)
            mShow.ShowDialog(Me)
        End If
        If RadioButton7.Checked = True Or RadioButton8.Checked = True Then
            Dim mShow As New Frm_seekpersoncode
            mShow.Location = New Point(129, 101)
            mShow.ShowDialog(Me)
        End If
        If RadioButton9.Checked = True Then
            Dim mShow As New Frm_seekzonecode
            mShow.Location = New Point(129, 101)
            mShow.ShowDialog(Me)
        End If
        If Trim(myFormParameterStrA).Length > 0 Then
            TxtCode2.Text = myFormParameterStrA
        End If

    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' "P" and "D" are the same modes used by the F5 and F6 shortcuts.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub


End Class
