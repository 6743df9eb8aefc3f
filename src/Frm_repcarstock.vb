' Sets up a report-filter form. On load it applies a per-form language file, then reads the
' current user's permission row to enable or disable the print and design toolbar items, then
' resets the inputs. The permission check builds the shared connection, command and reader objects
' for the database type held in myDatabasetype. Key handling turns Enter and the arrow keys into
' focus moves, and maps function keys to clear, print, design, close and mode switching.
Imports System.IO
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_repcarstock
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtCodebegin As System.Windows.Forms.TextBox
    Friend WithEvents LbStatus As System.Windows.Forms.Label
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LbName As System.Windows.Forms.Label
    Friend WithEvents LbLocation As System.Windows.Forms.Label
    Friend WithEvents LbClass As System.Windows.Forms.Label
    Friend WithEvents LbBrand As System.Windows.Forms.Label
    Friend WithEvents LbMonth As System.Windows.Forms.Label
    Friend WithEvents LbOwner As System.Windows.Forms.Label
    Friend WithEvents LbCar_gear As System.Windows.Forms.Label
    Friend WithEvents ComboCar_gear As System.Windows.Forms.ComboBox
    Friend WithEvents LbCar_gear2 As System.Windows.Forms.Label
    Friend WithEvents ComboCar_gear2 As System.Windows.Forms.ComboBox
    Friend WithEvents LbOwner2 As System.Windows.Forms.Label
    Friend WithEvents LbMonth2 As System.Windows.Forms.Label
    Friend WithEvents LbName2 As System.Windows.Forms.Label
    Friend WithEvents LbLocation2 As System.Windows.Forms.Label
    Friend WithEvents LbClass2 As System.Windows.Forms.Label
    Friend WithEvents LbBrand2 As System.Windows.Forms.Label
    Friend WithEvents TxtCodeend2 As System.Windows.Forms.TextBox
    Friend WithEvents Txtname2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekEnd2 As System.Windows.Forms.Button
    Friend WithEvents ComboMonth2 As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSeek32 As System.Windows.Forms.Button
    Friend WithEvents LbEnd2 As System.Windows.Forms.Label
    Friend WithEvents Lbtype2 As System.Windows.Forms.Label
    Friend WithEvents ComboCar_stockend2 As System.Windows.Forms.ComboBox
    Friend WithEvents LbBegin2 As System.Windows.Forms.Label
    Friend WithEvents Txtcode32 As System.Windows.Forms.TextBox
    Friend WithEvents ComboCar_stock2 As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSeekBegin2 As System.Windows.Forms.Button
    Friend WithEvents TxtCodebegin2 As System.Windows.Forms.TextBox
    Friend WithEvents LbStatus2 As System.Windows.Forms.Label
    Friend WithEvents TxtYear As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbYear As System.Windows.Forms.Label
    Friend WithEvents RadioButton27 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboCardtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbCardtype As System.Windows.Forms.Label
    Friend WithEvents RadioButton29 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton28 As System.Windows.Forms.RadioButton
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents ComboCardstatus As System.Windows.Forms.ComboBox
    Friend WithEvents LbCardstatus As System.Windows.Forms.Label

  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' Permission flags start as "Y", so every action stays allowed when no Permission row exists for
  ''' this user and form, or when the lookup fails.
  ''' </summary>
  Dim mCanopen As String = "Y"
  Dim mCanprint As String = "Y"
  Dim mCandesign As String = "Y"
  Dim mFormtext As String = ""
  ''' <summary>
  ''' These are default messages; MSG lines in the language file with WAN or NFD replace them.
  ''' </summary>
  Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
  Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"

  Public Sub New()
    InitializeComponent()
  End Sub

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  ''' <summary>
  ''' Order matters: SetLanguage runs before the caption is copied into mFormtext, so the saved
  ''' caption is the translated one.
  ''' </summary>
  Private Sub Frm_repcarstock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    CreateLanguageFileNoGrid(Me, TabControl)
    SetLanguage()
    mFormtext = Text
    CleckPermission()
    ClearText()
  End Sub
  Private Sub SetLanguage()
    Dim ObjReadfile As StreamReader
    Dim Strline As String
    Dim StrAry() As String
    Dim Strword As String
    Dim mFileLanguage As String

    ' The language file path is the startup folder, then Language, then the form's Name with an
    ' .ns extension.
    mFileLanguage = Application.StartupPath & "\Language\" & Name & ".ns"
    ' Without the file, nothing is cleared or translated and the designer texts and combo items
    ' stay as they are.
    If System.IO.File.Exists(mFileLanguage) = False Then Exit Sub

    ObjReadfile = System.IO.File.OpenText(mFileLanguage)
    Try
      ' All combo lists are emptied first, so any items they hold afterwards come only from the
      ' CMB lines in the file.
      ComboCar_stock.Items.Clear()
      ComboCar_stockend.Items.Clear()
      ComboMonth.Items.Clear()
      ComboCar_gear.Items.Clear()

      ComboCar_stock2.Items.Clear()
      ComboCar_stockend2.Items.Clear()
      ComboMonth2.Items.Clear()
      ComboCar_gear2.Items.Clear()

      ComboCardstatus.Items.Clear()
      ComboCardtype.Items.Clear()

      Strline = ObjReadfile.ReadLine()
      While Not Strline Is Nothing
        ' Each line is comma-separated and its first field picks the handler. For example, the
        ' line "MSG,WAN,..." goes to the MSG branch and replaces mWarningMsg.
        StrAry = Split(Strline, ",")
        Strword = Trim(StrAry(0))
        If Strword = "LAB" Or Strword = "BTN" Or Strword = "CHB" Or Strword = "TOT" Or Strword = "GRB" Or Strword = "TAB" Then ShowLangText(Me, TabControl, ToolTip, StrAry)
        If Strword = "RBT" Then ShowLangRadio(Me, TabControl, StrAry)
        If Strword = "CMB" Then ShowLangCombo(Me, TabControl, StrAry)
        If Strword = "FRM" Then ShowLangForm(Me, StrAry)
        If Strword = "TST" Or Strword = "TSP" Then ShowLangToolStrip(Me, StrAry)
        If Strword = "MSG" Then
          If StrAry(1) = "WAN" Then mWarningMsg = ShowLangMSG(StrAry(1), StrAry)
          If StrAry(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(StrAry(1), StrAry)
          If StrAry(1) = "ERR" Then mErrorMsg = ShowLangMSG(StrAry(1), StrAry)
        End If
        Strline = ObjReadfile.ReadLine()
        ' Reading stops at the first blank or whitespace-only line. At end of file, ReadLine
        ' returns Nothing and VB's Trim turns that into an empty string, so the loop also exits
        ' here.
        If Trim(Strline).Length = 0 Then Exit While
      End While

      ObjReadfile.Close()
    Finally
      ' Finally disposes the reader even if a handler throws part-way through the file.
      If ObjReadfile Is Nothing = False Then ObjReadfile.Dispose()
    End Try

  End Sub
  Private Sub CleckPermission()
    Dim mStr As String
    Dim mFormname As String

    ' Values of myDatabasetype other than 0, 1 or 2 leave whatever connection and command objects
    ' were already in myConn and myCmd.
    Select Case myDatabasetype
      Case Is = 0
        myConn = New OleDb.OleDbConnection
        myCmd = New OleDb.OleDbCommand
      Case Is = 1
        myConn = New SqlClient.SqlConnection
        myCmd = New SqlClient.SqlCommand
      Case Is = 2
        myConn = New MySqlConnection
        myCmd = New MySqlCommand
    End Select

    mStr = ""
    mFormname = Me.Name

    Try
      With myConn
        ' The connection object is shared, so any open state is closed before its connection
        ' string is reassigned.
        If .State = ConnectionState.Open Then .Close()
        .ConnectionString = myStrConn
        .Open()
      End With
      ' OleDb binds the ? markers by position, so the two AddWithValue calls below must stay in
      ' Usercode, Formname order. The other providers bind by the @ names.
      If myDatabasetype = 0 Then
        mStr = "Select * From Permission Where Usercode=? "
        mStr = mStr & "And Formname=?"
      Else
        mStr = "Select * From Permission Where Usercode=@Usercode "
        mStr = mStr & "And Formname=@Formname"
      End If
      With myCmd
        .CommandType = CommandType.Text
        .CommandText = mStr
        .Connection = myConn
        .Parameters.Clear()
        .Parameters.AddWithValue("@Usercode", myUserCode)
        .Parameters.AddWithValue("@Formname", mFormname)
        mySqldr = .ExecuteReader
      End With

      ' Only the first matching row is read; HasRows is checked after Read, so an empty result
      ' leaves the defaults untouched.
      mySqldr.Read()
      If mySqldr.HasRows = True Then
        ' Values are upper-cased, so a stored "n" also disables the matching toolbar item.
        mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
        mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
        mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
        If mCanprint = "N" Then ToolStripPrint.Enabled = False
        If mCandesign = "N" Then ToolStripDesign.Enabled = False
        If mCanopen = "N" Then myConn.Close()
      End If
      myConn.Close()
    Catch ex As Exception
      ' The error text is prefixed with mErrorMsg, which a MSG,ERR line may have set. The flags
      ' keep whatever they held before the failure.
      MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      myConn.Close()
    End Try
  End Sub

  ''' <summary>
  ''' Enter and Down both send Tab to move to the next control, and Up sends Shift+Tab to move back.
  ''' Each of these exits early so no other shortcut runs.
  ''' </summary>
  Private Sub Frm_repcarstock_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    If e.KeyCode = Keys.Enter Then
      SendKeys.SendWait("{Tab}")
      Exit Sub
    End If
    If e.KeyCode = Keys.Down Then
      SendKeys.SendWait("{Tab}")
      Exit Sub
    End If
    If e.KeyCode = Keys.Up Then
      SendKeys.SendWait("+{Tab}")
      Exit Sub
    End If
    If e.KeyCode = Keys.F4 Then ClearText()
    ' F5 and F6 share PrintData, told apart by the letter argument "P" or "D".
    If e.KeyCode = Keys.F5 Then PrintData("P")
    If e.KeyCode = Keys.F6 Then PrintData("D")
    If e.KeyCode = Keys.F9 Then Close()
    If e.KeyCode = Keys.F12 Then Text = SwitchMode(Text)
    ' Ctrl+L opens the language editor unless myVersion is "SS". The form name reaches that dialog
    ' through the shared myFormParameterStrA.
    If (e.Control And e.KeyCode = Keys.L) Then

      If myVersion <> "SS" Then
        myFormParameterStrA = Name
        Dim oFrm As New Frm_language
        oFrm.Location = New Point(129, 101)
        oFrm.ShowDialog()
        oFrm.Dispose()

      End If

    End If
  End Sub

  Private Sub Frm_repcarstock_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    ' Marks the Enter character as handled, so the focused control does not also process the Enter
    ' that KeyDown already turned into a Tab.
    If e.KeyChar = Chr(13) Then e.Handled = True
  End Sub
  ''' <summary>
  ''' The toolbar Clear button does the same reset as F4.
  ''' </summary>
  Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
    ClearText()
  End Sub
End Class
