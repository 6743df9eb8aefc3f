' Drives the accounts-receivable card calculation form: keyboard shortcuts, startup, translated
' captions and resetting the input fields. On load, the language file is created, then SetLanguage
' applies its captions and messages, ClearText resets the fields, and ShowPaynow runs. ClearText
' always ends by calling SetTemp, which rebinds the detail grid through the shared connection,
' command and adapter objects. The database provider is chosen from myDatabasetype, and connection
' details come from myStrConn.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils

Partial Public Class Frm_arcardcalulate
    Inherits System.Windows.Forms.Form

#Region " DIALOG MESSAGE "

#End Region


    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_arcardcalulate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' SendKeys turns Enter and Down into Tab, and Up into Shift+Tab, so the arrow keys move
        ' focus between fields in tab order.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
            Exit Sub
        End If
        ' F4 does the same reset as the Clear button: fields first, then ShowPaynow.
        If e.KeyCode = Keys.F4 Then
            ClearText()
            ShowPaynow()
        End If
        If e.KeyCode = Keys.F5 Then
            Call Openbill()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        ' In VB "=" binds tighter than "And", so this reads Control And (KeyCode = L).
        If e.Control And e.KeyCode = Keys.L Then
            ' The language dialog is blocked when myVersion is "SS". Otherwise the form name is
            ' passed through myFormParameterStrA so the dialog knows which form it is editing.
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim Frmlang As New Frm_language()
            Frmlang.Location = New Point(129, 101)
            Call Frmlang.ShowDialog()
        End If
    End Sub

    Private Sub Frm_arcardcalulate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab, so the Enter character is marked handled
        ' here and no control receives it.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_arcardcalulate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language file must exist before SetLanguage reads it, and SetLanguage must run
        ' before ClearText, which selects index 0 in the combos.
        CreateLanguageFileWithGrid(Me, TabControl, GridControlCard)
        Call SetLanguage()
        Call ClearText()
        Call ShowPaynow()
    End Sub
    Private Sub SetLanguage()
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        ' With no language file the defaults stay in place and the combo items are left as they
        ' are.
        If Not System.IO.File.Exists(mFilename) Then
            Exit Sub
        End If
        Dim mTemp As String
        Dim mType As String
        Dim mList() As String
        ' The combos are emptied before the file is read; later "CMB" lines passed to
        ' ShowLangCombo are then the only source of their items.
        ComboArtype.Items.Clear()
        ComboTaxtype.Items.Clear()
        ComboFinetype.Items.Clear()
        Using aReader As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            mTemp = aReader.ReadLine
            While Not mTemp Is Nothing
                ' Each line is comma-separated. Field 0 is the entry type, and for "MSG" lines
                ' field 1 names which message variable receives the text.
                mList = Split(mTemp, ",")
                mType = Trim(mList(0))
                If mType = "LAB" Or mType = "BTN" Or mType = "CHB" Or mType = "TOT" Or mType = "GRB" Or mType = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, mList)
                End If
                If mType = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, mList)
                End If
                If mType = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mList)
                End If
                If mType = "FRM" Then
                    Call ShowLangForm(Me, mList)
                End If
                If mType = "TST" Or mType = "TSP" Then
                    Call ShowLangToolStrip(Me, mList)
                End If
                If mType = "GRD" Then
                    Call ShowLangGrid(Me, GridViewCard, mList)
                End If
                If mType = "MSG" Then
                    ' Only ADD, EDT, DEL, WAN, WAN1, DUP, NFD and ERR are recognised. Any other
                    ' key is ignored, and for a key that appears twice the last line wins.
                    If mList(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(mList(1), mList)
                    End If
                    If mList(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(mList(1), mList)
                    End If
                    If mList(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(mList(1), mList)
                    End If
                    If mList(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(mList(1), mList)
                    End If
                    If mList(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(mList(1), mList)
                    End If
                    If mList(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mList(1), mList)
                    End If
                    If mList(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mList(1), mList)
                    End If
                    If mList(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mList(1), mList)
                    End If
                End If
                mTemp = aReader.ReadLine
                ' Reading stops at the first blank line as well as at end of file. At end of file
                ' ReadLine gives Nothing, and VB's Trim turns that into "", so the length test is
                ' 0 there too.
                If Trim(mTemp).Length = 0 Then Exit While
            End While
            aReader.Close()
        End Using
    End Sub


    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
        Call ShowPaynow()
    End Sub
    Private Sub ClearText()
        LabelRealpay.Text = "0.00"
        ' The contract number is taken from myFormParameterStrB rather than cleared.
        TxtContractno.Text = myFormParameterStrB
        TxtDaypay.DateTime = Now.Date
        TxtIDCard.Text = ""
        ' SelectedIndex = 0 throws if a combo has no items, so these lines depend on SetLanguage
        ' or the designer having filled them.
        ComboArtype.SelectedIndex = 0
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtBeginpay.Value = 0D
        TxtEndpay.Value = 0D
        ComboFinetype.SelectedIndex = 0
        ComboTaxtype.SelectedIndex = 0
        TxtTotalpay.Value = 0D
        TxtTotaladjust.Value = 0D
        TxtTotalservice.Value = 0D
        TxtTotaldeposit.Value = 0D
        TxtTotalreduce.Value = 0D
        TxtReduceclose.Value = 0D
        TxtTotalall.Value = 0D
        TxtRealpay.Value = 0D
        TxtTotalamount.Value = 0D
        TxtTotaltrade.Value = 0D
        TxtTotaltax.Value = 0D
        ' The tax rate resets to the shared default myTaxrate, not to zero.
        TxtTaxrate.Value = myTaxrate
        CheckBoxClose.Checked = False

        Call SetTemp()
    End Sub

    Sub SetTemp()
        ' Values 0, 1 and 2 select OleDb, SQL Server and MySQL. For any other value, the
        ' connection and command already in myConn and myCmd are kept and reused.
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


        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The filter uses a fixed literal contract number instead of TxtContractno, so the
            ' grid is bound to the Arcarddetail columns without loading the current contract's
            ' rows.
            mSql = "Select * From Arcarddetail  " & _
                  " Where ContractNo = 'XXXBLANKXXX'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select

            Dim ds As New DataSet
            myAdapter.Fill(ds, "Arcarddetail")
            ' A new DataSet is created on each call, so the grid's previous rows are discarded.
            GridControlCard.DataSource = ds.Tables("Arcarddetail")
            myConn.Close()

        Catch ex As Exception
            ' The error prefix comes from the "ERR" message line, so it is only set once
            ' SetLanguage has read a language file.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub


End Class
