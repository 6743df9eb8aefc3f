' Builds per-form language files (".ns") under the Language folder beside the executable by
' walking a form's controls and writing one comma-separated row per caption, tab, combo item,
' toolbar button and, in the grid variant, grid column and combo editor item, followed by a fixed
' block of MSG prompt rows. Each new language file also appends the form to Formlist.ns through
' CreateFormList, and an existing language file is never rewritten. ShowLangRpComboEdit takes one
' parsed row and adds the caption for the current myLanguage to a repository combo box.
' CreateProgramOption stores that language setting in ProgramOption.txt.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports DevExpress.XtraGrid
Imports Stimulsoft.Base
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dialogs
Imports Stimulsoft.Report.Components
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid

Partial Module myModule

#Region "Create Language File"

    ''' <summary>
    ''' Appends one row per call in the form "name,text,," to Formlist.ns. AppendText creates the
    ''' file when it is absent, so repeated calls for the same form add duplicate rows. Any failure,
    ''' such as a missing Language folder, is reported in a message box and not rethrown.
    ''' </summary>
    Private Sub CreateFormList(ByVal mForm As Form)

        Try
            Dim ALanguageFileName As String = Application.StartupPath & "\Language\Formlist.ns"
            Dim FS As System.IO.StreamWriter

            FS = System.IO.File.AppendText(ALanguageFileName)
            FS.WriteLine(mForm.Name & "," & mForm.Text & ",,")
            FS.Flush()
            FS.Close()

        Catch ex As Exception

            MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub
    ''' <summary>
    ''' Writes the language file for a form whose translatable controls sit directly on the form, on
    ''' direct children of its TabPages, or in a ToolStrip. Only the form's top-level controls are
    ''' scanned. Controls nested deeper than one level inside a TabPage or GroupBox produce no rows.
    ''' </summary>
    Public Sub CreateLanguageFileNoGrid(ByVal mCurrentForm As Form, ByVal mTabControl As TabControl)

        Dim ALanguageFileName As String = Application.StartupPath & "\Language\" & mCurrentForm.Name & ".ns"

        ' The file is generated only once. To pick up designer changes, the .ns file must be
        ' deleted first. Returning here also skips CreateFormList, so Formlist.ns gains a row only
        ' when a language file is created.
        If System.IO.File.Exists(ALanguageFileName) Then Exit Sub

        Call CreateFormList(mCurrentForm)

        ' There is no Try block in this method, so a missing Language folder or an I/O error
        ' propagates to the caller. Using closes the file even when a later write throws.
        Using FS As System.IO.StreamWriter = System.IO.File.CreateText(ALanguageFileName)

            ' Rows are comma-separated with no quoting, so a comma inside a caption shifts every
            ' later field of that row. Every row is KIND,name,parent,TH,EN,OT: the designer caption
            ' goes in the fourth field, which the readers take as TH.
            FS.WriteLine("FRM," & mCurrentForm.Name & ",," & mCurrentForm.Text & ",,")

            ' Only TabControl and ToolStrip children of the form are handled. Other top-level
            ' controls, including a grid or label placed directly on the form, are skipped.
            For Each alist In mCurrentForm.Controls

                If TypeOf alist Is TabControl Then

                    Dim mTab As TabControl = CType(alist, TabControl)

                    For i As Integer = 0 To mTab.Controls.Count - 1

                        ' TAB rows put the tab control name in the third field; the caption is in
                        ' the fourth, as in every row.
                        FS.WriteLine("TAB," & mTab.Controls(i).Name & "," & mTab.Name & "," & mTab.Controls(i).Text & ",,")

                        ' aPage is declared as Object, so Controls and its indexer are resolved at
                        ' run time. The TypeOf test below keeps that late-bound access to TabPage
                        ' instances.
                        Dim aPage As Object = mTab.Controls(i)

                        If TypeOf aPage Is TabPage Then

                            ' Each child of the page is tested against every branch in turn. A
                            ' control therefore writes rows for every type it matches. For
                            ' example, a RadioButton is also a CheckBox descendant only if the
                            ' framework makes it so, and no such overlap occurs with the types
                            ' tested here.
                            For j As Object = 0 To aPage.Controls.Count - 1

                                Dim tmp As Object = aPage.Controls(j)

                                If TypeOf tmp Is Label Then
                                    Dim obj As Label = CType(tmp, Label)
                                    FS.WriteLine("LAB," & obj.Name & ",," & obj.Text & ",,")
                                End If

                                ' start with button
                                If TypeOf tmp Is Button Then
                                    Dim aButton As Button = CType(tmp, Button)
                                    FS.WriteLine("BTN," & aButton.Name & ",," & aButton.Text & ",,")

                                    ' add on 09-APR-2013
                                    Dim aTooltip As ToolTip = New ToolTip
                                    ' Each page button writes a BTN row and then a TOT row keyed
                                    ' by the same button name, so readers can look both up by
                                    ' name.
                                    FS.WriteLine("TOT," & aButton.Name & ",," & aTooltip.GetToolTip(aButton) & ",,")
                                    ' end add 09-APR-2013

                                End If

                                ' start with combobox
                                If TypeOf tmp Is ComboBox Then
                                    Dim aComboBox As ComboBox = CType(tmp, ComboBox)
                                    ' Writes one CMB row per item, all sharing the combo's name,
                                    ' so the item order is carried only by row order. A combo box
                                    ' with no items writes nothing.
                                    For Each riEdit As Object In aComboBox.Items
                                        FS.WriteLine("CMB," & aComboBox.Name & ",," & riEdit.ToString & ",,")
                                    Next
                                End If

                                ' start with groupbox
                                If TypeOf tmp Is GroupBox Then

                                    Dim mGroupBox As GroupBox = CType(tmp, GroupBox)
                                    FS.WriteLine("GRB," & mGroupBox.Name & ",," & mGroupBox.Text & ",,")

                                    ' Every direct child of the group box is written as RBT,
                                    ' whatever its type, with the group box name in the parent
                                    ' field. For example, a child rb1 in gbSex with text "Male"
                                    ' gives "RBT,rb1,gbSex,Male,,".
                                    For k As Integer = 0 To mGroupBox.Controls.Count - 1
                                        FS.WriteLine("RBT," & mGroupBox.Controls(k).Name & "," & mGroupBox.Name & "," & mGroupBox.Controls(k).Text & ",,")
                                    Next

                                End If

                                ' start with checkbox
                                If TypeOf tmp Is CheckBox Then
                                    Dim aCheckbox As CheckBox = CType(tmp, CheckBox)
                                    FS.WriteLine("CHB," & aCheckbox.Name & ",," & aCheckbox.Text & ",,")
                                End If

                            Next

                        End If
                    Next

                End If

                If TypeOf alist Is ToolStrip Then

                    Dim aTool As ToolStrip = CType(alist, ToolStrip)

                    ' Only ToolStripButton items are written. Separators, drop-downs and labels on
                    ' the strip are skipped. TST carries the button text and TSP carries its
                    ' ToolTipText, both keyed by the item name.
                    For Each obj As Object In aTool.Items

                        If TypeOf obj Is ToolStripButton Then
                            Dim aBtn As ToolStripButton = CType(obj, ToolStripButton)
                            FS.WriteLine("TST," & aBtn.Name & ",," & aBtn.Text & ",,")
                            FS.WriteLine("TSP," & aBtn.Name & ",," & aBtn.ToolTipText & ",,")
                        End If

                    Next

                End If

            Next

            ' The standard prompts come last with fixed Thai and English texts, an empty parent
            ' field and an empty OT field. The codes ADD, EDT, DEL, WAN, NFD, DUP, ERR and NDB are
            ' the lookup keys in the second field.
            FS.WriteLine("MSG,ADD,,ต้องการบันทึกข้อมูลนี้หรือไม่ ?,Do you want to save data ?,")
            FS.WriteLine("MSG,EDT,,ต้องการแก้ไขข้อมูลนี้หรือไม่ ?,Do you want to edit data ?,")
            FS.WriteLine("MSG,DEL,,ต้องการลบข้อมูลนี้หรือไม่ ?,Do you want to delete data ?,")
            FS.WriteLine("MSG,WAN,,ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !,No input data please check !,")
            FS.WriteLine("MSG,NFD,,ไม่พบข้อมูลโปรดตรวจสอบ !,Not found data !,")
            FS.WriteLine("MSG,DUP,,ข้อมูลซ้ำโปรดตรวจสอบ !,Data duplicate please check !,")
            FS.WriteLine("MSG,ERR,,ไม่สามารถจัดการข้อมูลได้ เนื่องจาก !,Error !,")
            FS.WriteLine("MSG,NDB,,ไม่สามารถติดต่อกับฐานข้อมูล !,Can not connect database !,")

        End Using

    End Sub
    ''' <summary>
    ''' Produces the same rows as CreateLanguageFileNoGrid, plus GRD and GRDRP rows when a TabPage
    ''' directly holds a GridControl.
    ''' </summary>
    Public Sub CreateLanguageFileWithGrid(ByVal mCurrentForm As Form, ByVal mTabControl As TabControl, ByVal mGridControl As GridControl)

        Dim ALanguageFileName As String = Application.StartupPath & "\Language\" & mCurrentForm.Name & ".ns"

        If System.IO.File.Exists(ALanguageFileName) Then Exit Sub

        Call CreateFormList(mCurrentForm)

        Using FS As System.IO.StreamWriter = System.IO.File.CreateText(ALanguageFileName)

            FS.WriteLine("FRM," & mCurrentForm.Name & ",," & mCurrentForm.Text & ",,")

            For Each alist In mCurrentForm.Controls

                If TypeOf alist Is TabControl Then

                    Dim mTab As TabControl = CType(alist, TabControl)

                    For i As Integer = 0 To mTab.Controls.Count - 1

                        FS.WriteLine("TAB," & mTab.Controls(i).Name & "," & mTab.Name & "," & mTab.Controls(i).Text & ",,")

                        Dim aPage As Object = mTab.Controls(i)

                        If TypeOf aPage Is TabPage Then

                            For j As Object = 0 To aPage.Controls.Count - 1

                                Dim tmp As Object = aPage.Controls(j)

                                If TypeOf tmp Is Label Then
                                    Dim obj As Label = CType(tmp, Label)
                                    FS.WriteLine("LAB," & obj.Name & ",," & obj.Text & ",,")
                                End If

                                ' start with button
                                If TypeOf tmp Is Button Then

                                    Dim aButton As Button = CType(tmp, Button)
                                    FS.WriteLine("BTN," & aButton.Name & ",," & aButton.Text & ",,")

                                    ' add on 09-APR-2013
                                    Dim aTooltip As ToolTip = New ToolTip
                                    FS.WriteLine("TOT," & aButton.Name & ",," & aTooltip.GetToolTip(aButton) & ",,")
                                    ' end add 09-APR-2013

                                End If

                                ' start with combobox
                                If TypeOf tmp Is ComboBox Then
                                    Dim aComboBox As ComboBox = CType(tmp, ComboBox)
                                    For Each riEdit As Object In aComboBox.Items
                                        FS.WriteLine("CMB," & aComboBox.Name & ",," & riEdit.ToString & ",,")
                                    Next
                                End If

                                ' start with groupbox
                                If TypeOf tmp Is GroupBox Then

                                    Dim mGroupBox As GroupBox = CType(tmp, GroupBox)
                                    FS.WriteLine("GRB," & mGroupBox.Name & ",," & mGroupBox.Text & ",,")

                                    For k As Integer = 0 To mGroupBox.Controls.Count - 1
                                        FS.WriteLine("RBT," & mGroupBox.Controls(k).Name & "," & mGroupBox.Name & "," & mGroupBox.Controls(k).Text & ",,")
                                    Next

                                End If

                                ' start with checkbox
                                If TypeOf tmp Is CheckBox Then
                                    Dim aCheckbox As CheckBox = CType(tmp, CheckBox)
                                    FS.WriteLine("CHB," & aCheckbox.Name & ",," & aCheckbox.Text & ",,")
                                End If

                                ' start with gridcontrol
                                If TypeOf tmp Is GridControl Then
                                    ' The columns come from every view of the mGridControl
                                    ' argument, not from the grid found on the page. A second
                                    ' GridControl on any page therefore writes the same rows
                                    ' again. Every view in the collection must be a GridView, or
                                    ' CType throws and the exception leaves this method.
                                    For Each aView As Object In mGridControl.MainView.GridControl.Views
                                        Dim GridView1 As GridView = CType(aView, GridView)
                                        For xLoop As Integer = 0 To GridView1.Columns.Count - 1
                                            ' In GRD rows the second field is the view name and
                                            ' the third is the column name. For example, view
                                            ' gvMain with column colName captioned "Name" gives
                                            ' "GRD,gvMain,colName,Name,,".
                                            FS.WriteLine("GRD," & GridView1.Name & "," & GridView1.Columns(xLoop).Name & "," & GridView1.Columns(xLoop).Caption & ",,")

                                            'add on 13-AUG-2014
                                            If TypeOf GridView1.Columns(xLoop).ColumnEdit Is RepositoryItemComboBox Then
                                                Dim aRipCmb As New RepositoryItemComboBox
                                                aRipCmb = CType(GridView1.Columns(xLoop).ColumnEdit, RepositoryItemComboBox)
                                                For aLoop As Integer = 0 To aRipCmb.Items.Count - 1
                                                    FS.WriteLine("GRDRP," & "" & GridView1.Columns(xLoop).ColumnEditName & ",," & aRipCmb.Items.Item(aLoop) & ",,")
                                                Next
                                            End If
                                            'end add

                                        Next
                                    Next
                                End If

                            Next

                        End If
                    Next

                End If

                If TypeOf alist Is ToolStrip Then

                    Dim aTool As ToolStrip = CType(alist, ToolStrip)

                    For Each obj As Object In aTool.Items

                        If TypeOf obj Is ToolStripButton Then
                            Dim aBtn As ToolStripButton = CType(obj, ToolStripButton)
                            FS.WriteLine("TST," & aBtn.Name & ",," & aBtn.Text & ",,")
                            FS.WriteLine("TSP," & aBtn.Name & ",," & aBtn.ToolTipText & ",,")
                        End If

                    Next

                End If

            Next

            FS.WriteLine("MSG,ADD,,ต้องการบันทึกข้อมูลนี้หรือไม่ ?,Do you want to save data ?,")
            FS.WriteLine("MSG,EDT,,ต้องการแก้ไขข้อมูลนี้หรือไม่ ?,Do you want to edit data ?,")
            FS.WriteLine("MSG,DEL,,ต้องการลบข้อมูลนี้หรือไม่ ?,Do you want to delete data ?,")
            FS.WriteLine("MSG,WAN,,ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !,No input data please check !,")
            FS.WriteLine("MSG,NFD,,ไม่พบข้อมูลโปรดตรวจสอบ !,Not found data !,")
            FS.WriteLine("MSG,DUP,,ข้อมูลซ้ำโปรดตรวจสอบ !,Data duplicate please check !,")
            FS.WriteLine("MSG,ERR,,ไม่สามารถจัดการข้อมูลได้ เนื่องจาก !,Error !,")
            FS.WriteLine("MSG,NDB,,ไม่สามารถติดต่อกับฐานข้อมูล !,Can not connect database !,")

        End Using

    End Sub
    ''' <summary>
    ''' Adds a single caption to riCombo, chosen from the row fields by the module-level myLanguage.
    ''' ShowValue must hold at least six elements, because index 5 is read. A shorter array raises
    ''' an exception, which is shown in a message box. For example,
    ''' {"frmA","CMB","cboType","A","Male",""} with myLanguage "EN" adds "Male".
    ''' </summary>
    Public Sub ShowLangRpComboEdit(ByVal mCurrentForm As Form, ByVal riCombo As RepositoryItemComboBox, ByVal ShowValue() As String)

        ' ShowValue(0)= Form Name
        ' ShowValue(1)= LAB
        ' ShowValue(2)= Control Name
        ' ShowValue(3)= Thai Caption
        ' ShowValue(4)= Eng Caption
        ' Add on 02-JAN-13
        Try

            Dim VFRM As String = Trim(ShowValue(0))
            Dim VPID As String = Trim(ShowValue(1))
            Dim VCID As String = Trim(ShowValue(2))
            Dim VTCP As String = Trim(ShowValue(3))
            Dim VECP As String = Trim(ShowValue(4))
            Dim VOCP As String = Trim(ShowValue(5))
            Dim VCAP As String = ""

            ' An empty second field marks a row with no kind, so nothing is added.
            If VPID.Length = 0 Then Exit Sub

            ' The checks are independent comparisons. A myLanguage value other than TH, EN or OT
            ' leaves VCAP empty.
            If myLanguage = "TH" Then VCAP = VTCP
            If myLanguage = "EN" Then VCAP = VECP
            If myLanguage = "OT" Then VCAP = VOCP

            ' A blank caption for the chosen language adds no item, rather than an empty one. For
            ' example, OT with an empty sixth field adds nothing.
            If Trim(VCAP).Length = 0 Then Exit Sub

            ' Write Caption Content
            riCombo.Items.Add(VCAP)
            Exit Sub

        Catch ex As Exception

            MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub

        End Try

    End Sub
    ''' <summary>
    ''' Overwrites ProgramOption.txt with the single line "Language=" followed by myLanguage, for
    ''' example "Language=EN". A failure to create or write the file is reported in a message box.
    ''' </summary>
    Public Sub CreateProgramOption()

        Try

            Dim FileName As String = Application.StartupPath & "\ProgramOption.txt"

            Using SW As System.IO.StreamWriter = System.IO.File.CreateText(FileName)
                SW.WriteLine("Language=" & myLanguage)
                SW.Close()
            End Using

        Catch ex As Exception
            MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
#End Region

End Module
