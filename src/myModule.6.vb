' Writes audit rows to a Programlog table and puts language-specific captions on WinForms and
' DevExpress controls. The three SaveLog routines run the same insert through OleDb, SQL Server
' and MySQL. Each one borrows the caller's connection, command and transaction, so the log row
' commits or rolls back with the caller's own work. The ShowLang routines each take a six-element
' string row whose Thai, English and other-language texts sit at indexes 3 to 5. They pick one
' text by the shared myLanguage setting (TH, EN or OT) and write it to the control, grid column,
' form title or message that the row names. The ShowLang routines catch their own errors and show
' them in a message box instead of raising them.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevComponents.DotNetBar
Imports MySql.Data.MySqlClient
Imports MySql.Data.Types
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraEditors

Partial Module myModule
    '------------- Class----------------------

    '==================== Save Log =========================
    Public Sub SaveLogAccess(ByVal mFormtext As String, ByVal mFormname As String, ByVal mRefdoc As String, ByVal mEventdata As String, ByVal mComments As String, ByVal LogConn As OleDbConnection, ByVal LogCmd As OleDbCommand, ByVal LogTr As OleDbTransaction)
        ' There is no Try block here, so a failed insert throws to the caller, which owns LogTr
        ' and decides whether to roll back.
        Dim LogSqlStr, ShowDetail As String
        LogSqlStr = "" : ShowDetail = ShowFormText(mFormtext)
        LogSqlStr = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode,Comments)"
        ' OleDb placeholders are positional, so the parameters below bind in the order they are
        ' added, not by their names. Their order must match the column list above.
        LogSqlStr = LogSqlStr & " Values (?,?,?,?,?,?,?,?)"
        With LogCmd
            .CommandType = CommandType.Text
            .CommandText = LogSqlStr
            .Connection = LogConn
            .Transaction = LogTr
            ' The caller may reuse one command object for several statements. Clearing first drops
            ' any leftover parameters, and clearing again after execution hands the command back
            ' empty.
            .Parameters.Clear()
            ' If(x, "") replaces a Nothing argument with an empty string, so this routine never
            ' writes a null into any column.
            .Parameters.AddWithValue("@Systemevent", If(ShowDetail, ""))
            .Parameters.AddWithValue("@Formname", If(mFormname, ""))
            .Parameters.AddWithValue("@Refdoc", If(mRefdoc, ""))
            ' Days and Times come from the shared CheckDate and Timenow helpers at the moment of
            ' the call, and Usercode comes from the module-level myUserCode.
            .Parameters.AddWithValue("@Days", If(CheckDate(Now), ""))
            .Parameters.AddWithValue("@Times", If(Timenow(), ""))
            .Parameters.AddWithValue("@Eventdata", If(mEventdata, ""))
            .Parameters.AddWithValue("@Usercode", If(myUserCode, ""))
            .Parameters.AddWithValue("@Comments", If(mComments, ""))
            .ExecuteNonQuery()
            .Parameters.Clear()
        End With
    End Sub
    ''' <summary>
    ''' Same insert as SaveLogAccess, but SqlClient binds by the @ names in the Values list, so the
    ''' order of the AddWithValue calls does not matter here.
    ''' </summary>
    Public Sub SaveLogSQLServer(ByVal mFormtext As String, ByVal mFormname As String, ByVal mRefdoc As String, ByVal mEventdata As String, ByVal mComments As String, ByVal LogConn As SqlConnection, ByVal LogCmd As SqlCommand, ByVal LogTr As SqlTransaction)
        Dim LogSqlStr, ShowDetail As String
        LogSqlStr = "" : ShowDetail = ShowFormText(mFormtext)
        LogSqlStr = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode,Comments)"
        LogSqlStr = LogSqlStr & " Values (@Systemevent,@Formname,@Refdoc,@Days,@Times,@Eventdata,@Usercode,@Comments)"
        With LogCmd
            .CommandType = CommandType.Text
            .CommandText = LogSqlStr
            .Connection = LogConn
            ' SqlClient refuses to run a command on a connection with a pending transaction unless
            ' the command carries that transaction, so LogTr has to be the caller's open
            ' transaction on LogConn.
            .Transaction = LogTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Systemevent", If(ShowDetail, ""))
            .Parameters.AddWithValue("@Formname", If(mFormname, ""))
            .Parameters.AddWithValue("@Refdoc", If(mRefdoc, ""))
            .Parameters.AddWithValue("@Days", If(CheckDate(Now), ""))
            .Parameters.AddWithValue("@Times", If(Timenow(), ""))
            .Parameters.AddWithValue("@Eventdata", If(mEventdata, ""))
            .Parameters.AddWithValue("@Usercode", If(myUserCode, ""))
            .Parameters.AddWithValue("@Comments", If(mComments, ""))
            .ExecuteNonQuery()
            .Parameters.Clear()
        End With
    End Sub
    ''' <summary>
    ''' MySQL variant of the same insert. MySqlClient also matches the @-prefixed names, so the
    ''' parameters bind by name as in the SQL Server version.
    ''' </summary>
    Public Sub SaveLogMySQL(ByVal mFormtext As String, ByVal mFormname As String, ByVal mRefdoc As String, ByVal mEventdata As String, ByVal mComments As String, ByVal LogConn As MySqlConnection, ByVal LogCmd As MySqlCommand, ByVal LogTr As MySqlTransaction)
        Dim LogSqlStr, ShowDetail As String
        LogSqlStr = "" : ShowDetail = ShowFormText(mFormtext)
        LogSqlStr = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode,Comments)"
        LogSqlStr = LogSqlStr & " Values (@Systemevent,@Formname,@Refdoc,@Days,@Times,@Eventdata,@Usercode,@Comments)"
        With LogCmd
            .CommandType = CommandType.Text
            .CommandText = LogSqlStr
            .Connection = LogConn
            .Transaction = LogTr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Systemevent", If(ShowDetail, ""))
            .Parameters.AddWithValue("@Formname", If(mFormname, ""))
            .Parameters.AddWithValue("@Refdoc", If(mRefdoc, ""))
            .Parameters.AddWithValue("@Days", If(CheckDate(Now), ""))
            .Parameters.AddWithValue("@Times", If(Timenow(), ""))
            .Parameters.AddWithValue("@Eventdata", If(mEventdata, ""))
            .Parameters.AddWithValue("@Usercode", If(myUserCode, ""))
            .Parameters.AddWithValue("@Comments", If(mComments, ""))
            .ExecuteNonQuery()
            .Parameters.Clear()
        End With
    End Sub


    ''' <summary>
    ''' Sets one caption on a tab page or on a control placed directly on a tab page. ShowValue
    ''' holds case, control name, field name, then Thai, English and other text. For example,
    ''' {"TOT","btnSave","","...","Save","..."} with myLanguage "EN" gives btnSave the tooltip
    ''' "Save".
    ''' </summary>
    Public Sub ShowLangText(ByVal mCurrentForm As Form, ByVal mTabControl As TabControl, ByVal mCurrentToolTip As ToolTip, ByVal ShowValue As String())
        Dim mCase, mControl, mName, mOtherText As String, mThaiText, mEngText As String
        Dim mChildControl, mSubControl As Object, mCaption As String

        Try
            ' A ShowValue array shorter than six elements throws here, and the Catch reports it in
            ' a message box.
            mCase = Trim(ShowValue(0))
            mControl = Trim(ShowValue(1))
            mName = Trim(ShowValue(2))
            mThaiText = Trim(ShowValue(3))
            mEngText = Trim(ShowValue(4))
            mOtherText = Trim(ShowValue(5))
            mCaption = ""
            ' A row with no control name is skipped, and so is a row whose text for the current
            ' language is blank. If myLanguage is not TH, EN or OT, mCaption stays empty and the
            ' routine leaves at the next check.
            If mControl.Length = 0 Then Exit Sub
            If myLanguage = "TH" Then mCaption = mThaiText
            If myLanguage = "EN" Then mCaption = mEngText
            If myLanguage = "OT" Then mCaption = mOtherText
            If Trim(mCaption).Length = 0 Then Exit Sub
            ' Only the tab pages of mTabControl and their direct children are searched. Controls
            ' nested inside group boxes or panels on a page are not reached.
            For cnt = 0 To mTabControl.Controls.Count - 1
                mChildControl = mTabControl.Controls.Item(cnt)
                If TypeOf mChildControl Is TabPage Then
                    If mCase = "TAB" Then
                        ' With case TAB, the tab page whose name matches is renamed and the
                        ' routine stops at the first match.
                        If mTabControl.Controls.Item(cnt).Name = mControl Then
                            mTabControl.Controls.Item(cnt).Text = mCaption : Exit Sub
                        End If
                    End If
                    ' This search also runs for case TAB when the page name did not match, so a
                    ' TAB row can end up setting the Text of a same-named child control. Controls
                    ' and Name are reached through late binding on Object.
                    For i = 0 To mChildControl.Controls.Count - 1
                        mSubControl = mChildControl.Controls(i)
                        If mSubControl.Name = mControl Then
                            ' TOT sends the caption to the supplied ToolTip. Every other case
                            ' overwrites the control's Text. Either way the routine stops at the
                            ' first matching control.
                            If mCase = "TOT" Then
                                mCurrentToolTip.SetToolTip(mSubControl, mCaption) : Exit Sub
                            Else
                                mSubControl.Text = mCaption : Exit Sub
                            End If
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Captions a control found either directly on a tab page or inside a named GroupBox.
    ''' ShowValue(2) holds the group box name, and a blank value means no group.
    ''' </summary>
    Public Sub ShowLangRadio(ByVal mCurrentForm As Form, ByVal mTabControl As TabControl, ByVal ShowValue As String())
        Dim mCase, mControl, mGrouped, mEngText, mCaption As String, mThaiText, mOtherText As String
        Dim mChildControl, mSubControl As Object

        Try
            mCase = Trim(ShowValue(0))
            mControl = Trim(ShowValue(1))
            mGrouped = Trim(ShowValue(2))
            mThaiText = Trim(ShowValue(3))
            mEngText = Trim(ShowValue(4))
            mOtherText = Trim(ShowValue(5))
            mCaption = ""
            If mControl.Length = 0 Then Exit Sub
            If myLanguage = "TH" Then mCaption = mThaiText
            If myLanguage = "EN" Then mCaption = mEngText
            If myLanguage = "OT" Then mCaption = mOtherText
            If Trim(mCaption).Length = 0 Then Exit Sub
            ' Without a group name, every direct child of every tab page with the matching name
            ' gets the caption. There is no early exit, so duplicate names across pages are all
            ' updated.
            If mGrouped.Length = 0 Then
                For cnt = 0 To mTabControl.Controls.Count - 1
                    mChildControl = mTabControl.Controls.Item(cnt)
                    If TypeOf mChildControl Is TabPage Then
                        For i = (0) To (mChildControl.Controls.Count - 1)
                            mSubControl = mChildControl.Controls(i)
                            If mSubControl.Name = mControl Then
                                mSubControl.Text = mCaption
                            End If
                        Next
                    End If
                Next
            Else
                ' With a group name, only GroupBoxes that sit directly on a tab page are examined.
                ' Inside the group, every child with the matching name is renamed.
                For cnt = 0 To mTabControl.Controls.Count - 1
                    mChildControl = mTabControl.Controls.Item(cnt)
                    If TypeOf mChildControl Is TabPage Then
                        For i = (0) To (mChildControl.Controls.Count - 1)
                            mSubControl = mChildControl.Controls(i)
                            If TypeOf mSubControl Is GroupBox Then
                                If mSubControl.Name = mGrouped Then
                                    For r = (0) To (mSubControl.Controls.Count - 1)
                                        If mSubControl.Controls(r).Name = mControl Then
                                            mSubControl.Controls(r).Text = mCaption
                                        End If
                                    Next
                                    ' The routine stops after the first GroupBox with the right
                                    ' name, whether or not any child inside it matched.
                                    Exit Sub
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Appends the caption as a new item of the named ComboBox on a tab page rather than replacing
    ''' its text. Each call adds exactly one item, so the order of calls fixes the item order and
    ''' index, and repeating a call produces a duplicate item.
    ''' </summary>
    Public Sub ShowLangCombo(ByVal mCurrentForm As Form, ByVal mTabControl As TabControl, ByVal ShowValue As String())
        Dim mCase, mControl, mName, mOtherText As String, mThaiText, mEngText As String
        Dim mChildControl, mSubControl As Object, mCaption As String

        Try
            mCase = Trim(ShowValue(0))
            mControl = Trim(ShowValue(1))
            mName = Trim(ShowValue(2))
            mThaiText = Trim(ShowValue(3))
            mEngText = Trim(ShowValue(4))
            mOtherText = Trim(ShowValue(5))
            mCaption = ""
            If mControl.Length = 0 Then Exit Sub
            If myLanguage = "TH" Then mCaption = mThaiText
            If myLanguage = "EN" Then mCaption = mEngText
            If myLanguage = "OT" Then mCaption = mOtherText
            If Trim(mCaption).Length = 0 Then Exit Sub
            For cnt = 0 To mTabControl.Controls.Count - 1
                mChildControl = mTabControl.Controls.Item(cnt)
                If TypeOf mChildControl Is TabPage Then
                    For i = 0 To mChildControl.Controls.Count - 1
                        mSubControl = mChildControl.Controls(i)
                        If TypeOf mSubControl Is ComboBox Then
                            If mSubControl.Name = mControl Then
                                ' Only the first ComboBox with that name is filled. Controls that
                                ' are not ComboBoxes are skipped even when their name matches.
                                mSubControl.Items.Add(mCaption) : Exit Sub
                            End If
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Captions buttons on any ToolStrip placed directly on the form. Tab controls are not involved
    ''' here.
    ''' </summary>
    Public Sub ShowLangToolStrip(ByVal mCurrentForm As Form, ByVal ShowValue As String())
        Dim mCase, mControl, mName, mCaption, mOtherText As String, mThaiText, mEngText As String
        Dim mChildControl As Object, mToolStrip As ToolStrip, mSubToolBut As Object, mToolBut As ToolStripButton

        Try
            mCase = Trim(ShowValue(0))
            mControl = Trim(ShowValue(1))
            mName = Trim(ShowValue(2))
            mThaiText = Trim(ShowValue(3))
            mEngText = Trim(ShowValue(4))
            mOtherText = Trim(ShowValue(5))
            mCaption = ""
            If mControl.Length = 0 Then Exit Sub
            If myLanguage = "TH" Then mCaption = mThaiText
            If myLanguage = "EN" Then mCaption = mEngText
            If myLanguage = "OT" Then mCaption = mOtherText
            If Trim(mCaption).Length = 0 Then Exit Sub
            ' There is no early exit, so a button name found on several ToolStrips is updated on
            ' each of them.
            For cnt = 0 To mCurrentForm.Controls.Count - 1
                mChildControl = mCurrentForm.Controls.Item(cnt)
                If TypeOf mChildControl Is ToolStrip Then
                    mToolStrip = mChildControl
                    For Each mSubToolBut In mToolStrip.Items
                        ' Only ToolStripButton items are considered. Other item kinds, such as
                        ' labels or drop-down buttons, keep their text even when their name
                        ' matches.
                        If TypeOf mSubToolBut Is ToolStripButton Then
                            mToolBut = mSubToolBut
                            If mToolBut.Name = mControl Then
                                ' Case TST changes the button's visible text. Every other case
                                ' sets only its tooltip.
                                If mCase = "TST" Then
                                    mToolBut.Text = mCaption
                                Else
                                    mToolBut.ToolTipText = mCaption
                                End If
                            End If
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the form's title bar text from a row whose layout differs from the other routines.
    ''' Index 0 is the control, 1 the name and 2 the OS text, followed by Thai, English and other
    ''' text.
    ''' </summary>
    Public Sub ShowLangForm(ByVal mCurrentForm As Form, ByVal ShowValue As String())
        Dim mCase, mControl, mName, mEngText As String, mOSText, mThaiText As String
        Dim mOtherText As String

        Try
            mControl = Trim(ShowValue(0))
            mName = Trim(ShowValue(1))
            mOSText = Trim(ShowValue(2))
            mThaiText = Trim(ShowValue(3))
            mEngText = Trim(ShowValue(4))
            mOtherText = Trim(ShowValue(5))
            mCase = ""
            ' Only a blank name stops the routine. Unlike the other routines, the chosen text is
            ' not checked for blanks, so a blank text for the current language empties the form
            ' title. An unknown myLanguage leaves the title unchanged.
            If mName.Length = 0 Then Exit Sub
            If myLanguage = "TH" Then mCurrentForm.Text = mThaiText
            If myLanguage = "EN" Then mCurrentForm.Text = mEngText
            If myLanguage = "OT" Then mCurrentForm.Text = mOtherText
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the current-language text of a message row when the requested message key mMSGType
    ''' equals the row's name in ShowValue(1), and an empty string otherwise. For example, mMSGType
    ''' "MSG01" with ShowValue(1) "MSG01" and myLanguage "EN" returns the trimmed ShowValue(4).
    ''' </summary>
    Public Function ShowLangMSG(ByVal mMSGType As String, ByVal ShowValue As String()) As String
        Dim Text, mOSText, mThaiText, mName, mType, mEngText, mOtherText, mCaption As String
        Try
            Text = ""
            mType = Trim(ShowValue(0))
            mName = Trim(ShowValue(1))
            mOSText = Trim(ShowValue(2))
            mThaiText = Trim(ShowValue(3))
            mEngText = Trim(ShowValue(4))
            mOtherText = Trim(ShowValue(5))
            mCaption = ""
            If mName.Length = 0 Then Text = ""
            If myLanguage = "TH" Then mCaption = mThaiText
            If myLanguage = "EN" Then mCaption = mEngText
            If myLanguage = "OT" Then mCaption = mOtherText
            If Trim(mCaption).Length = 0 Then Text = ""
            ' This comparison alone decides the result. A blank caption for the current language
            ' also comes back as an empty string.
            If mMSGType = mName Then Text = mCaption
            ShowLangMSG = Text
        Catch ex As Exception
            ' On any error, such as a row with fewer than six elements, the error is shown and the
            ' function still returns an empty string.
            System.Windows.Forms.MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ShowLangMSG = ""
        End Try
    End Function
    ''' <summary>
    ''' Sets the header caption of a DevExpress GridView column. The column is found by its
    ''' FieldName in ShowValue(2), not by the control name in ShowValue(1), which only has to be
    ''' non-blank.
    ''' </summary>
    Public Sub ShowLangGrid(ByVal mCurrentForm As Form, ByVal mGridView As GridView, ByVal ShowValue As String())
        Dim mCase, mControl, mName, mOtherText As String, mThaiText, mEngText As String
        Dim mCaption As String

        Try
            mCase = Trim(ShowValue(0))
            mControl = Trim(ShowValue(1))
            mName = Trim(ShowValue(2))
            mThaiText = Trim(ShowValue(3))
            mEngText = Trim(ShowValue(4))
            mOtherText = Trim(ShowValue(5))
            mCaption = ""
            If mControl.Length = 0 Then Exit Sub
            If myLanguage = "TH" Then mCaption = mThaiText
            If myLanguage = "EN" Then mCaption = mEngText
            If myLanguage = "OT" Then mCaption = mOtherText
            If Trim(mCaption).Length = 0 Then Exit Sub
            ' When no column has that field name, ColumnByFieldName yields Nothing and this
            ' assignment throws. The Catch below then reports the error in a message box.
            mGridView.Columns.ColumnByFieldName(mName).Caption = mCaption
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Module
