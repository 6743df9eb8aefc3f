' Stands in for DevExpress XtraEditors (CalcEdit, DateEdit, the repository items the grids use, editor
' buttons, masks). Written from the program's calls; only the members it uses.
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    ' A TextBox holding an EditValue: shown in the display format, typed by a person in the edit
    ' format, parsed back as the text changes.
    Public MustInherit Class TextEdit
        Inherits TextBox

        Private mEditValue As Object
        Private mShowing As Boolean
        Private mTyped As Boolean

        Public Event EditValueChanged As EventHandler

        Protected MustOverride ReadOnly Property Item As RepositoryItemTextEdit
        Protected MustOverride Function ParseText(ByVal s As String) As Object

        Public Property EditValue As Object
            Get
                Return mEditValue
            End Get
            Set(ByVal value As Object)
                If IsDBNull(value) Then value = Nothing
                If Not Object.Equals(mEditValue, value) Then
                    mEditValue = value
                    OnEditValueChanged(EventArgs.Empty)
                End If
                ShowText(ContainsFocus)
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                If Item Is Nothing Then
                    MyBase.Text = value
                Else
                    EditValue = ParseText(value)
                End If
            End Set
        End Property

        ' Not raised while the designer initialises the Properties (BeginInit..EndInit).
        Protected Overridable Sub OnEditValueChanged(ByVal e As EventArgs)
            If Item.IsLoading Then Return
            RaiseEvent EditValueChanged(Me, e)
        End Sub

        Friend Sub ShowText(ByVal editing As Boolean)
            If Item Is Nothing Then Return
            mShowing = True
            If mEditValue Is Nothing Then
                MyBase.Text = If(editing, "", Item.NullText)
            Else
                MyBase.Text = If(editing, Item.EditFormat, Item.DisplayFormat).GetDisplayText(mEditValue)
            End If
            mShowing = False
            mTyped = False
        End Sub

        ' What a person typed becomes the EditValue (a number as it is typed, a date when it is left).
        Protected Sub Commit()
            If Not mTyped Then Return
            Dim v As Object = ParseText(MyBase.Text)
            If Not Object.Equals(mEditValue, v) Then
                mEditValue = v
                OnEditValueChanged(EventArgs.Empty)
            End If
        End Sub

        Protected Overridable ReadOnly Property CommitWhileTyping As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If Not mShowing AndAlso Item IsNot Nothing Then
                mTyped = True
                If CommitWhileTyping Then Commit()
            End If
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then Commit()
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            ShowText(True)
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            Commit()
            ShowText(False)
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            ShowText(ContainsFocus)
        End Sub
    End Class

    ' A number (Decimal Value).
    Public Class CalcEdit
        Inherits TextEdit

        Private ReadOnly mProperties As New RepositoryItemCalcEdit

        Public Event ValueChanged As EventHandler

        ''' <summary>
        ''' Only a right-aligned text box: no calculator drops down, unlike the DevExpress CalcEdit,
        ''' which opens one from its button.
        ''' </summary>
        Public Sub New()
            mProperties.OwnerEdit = Me
            TextAlign = HorizontalAlignment.Right
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCalcEdit
            Get
                Return mProperties
            End Get
        End Property

        Protected Overrides ReadOnly Property Item As RepositoryItemTextEdit
            Get
                Return mProperties
            End Get
        End Property

        Public Property Value As Decimal
            Get
                If EditValue Is Nothing Then Return 0D
                Return CDec(EditValue)
            End Get
            Set(ByVal value As Decimal)
                EditValue = value
            End Set
        End Property

        Protected Overrides Function ParseText(ByVal s As String) As Object
            Dim d As Decimal
            If Trim(s) = "" Then Return Nothing
            If Decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return d
            Return EditValue
        End Function

        Protected Overrides Sub OnEditValueChanged(ByVal e As EventArgs)
            MyBase.OnEditValueChanged(e)
            If Not Properties.IsLoading Then RaiseEvent ValueChanged(Me, e)
        End Sub
    End Class

    ' A date (DateTime); a calendar drops down from its button, F4 or Alt+Down.
    Public Class DateEdit
        Inherits TextEdit

        Private ReadOnly mProperties As New RepositoryItemDateEdit

        Public Sub New()
            mProperties.OwnerEdit = Me
            Dim b As New Button With {.Text = "...", .Dock = DockStyle.Right, .Width = 17, .TabStop = False, .Cursor = Cursors.Default}
            AddHandler b.Click, Sub() ShowCalendar()
            Controls.Add(b)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return mProperties
            End Get
        End Property

        Protected Overrides ReadOnly Property Item As RepositoryItemTextEdit
            Get
                Return mProperties
            End Get
        End Property

        Public Property DateTime As Date
            Get
                If EditValue Is Nothing Then Return Date.MinValue
                Return CDate(EditValue)
            End Get
            Set(ByVal value As Date)
                EditValue = value
            End Set
        End Property

        Protected Overrides Function ParseText(ByVal s As String) As Object
            Dim d As Date
            If Trim(s) = "" Then Return Nothing
            If Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return d
            Return EditValue
        End Function

        Protected Overrides ReadOnly Property CommitWhileTyping As Boolean
            Get
                Return False
            End Get
        End Property

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down) Then ShowCalendar()
            MyBase.OnKeyDown(e)
        End Sub

        Private Sub ShowCalendar()
            If [ReadOnly] Then Return
            Focus()
            DropDowns.ShowCalendar(Me, EditValue, Sub(d) EditValue = d)
        End Sub
    End Class

    ' The drop-downs the editors and grid cells share.
    Friend Module DropDowns
        Friend Sub ShowCalendar(ByVal owner As Control, ByVal value As Object, ByVal picked As Action(Of Date))
            Dim cal As New MonthCalendar With {.MaxSelectionCount = 1}
            If TypeOf value Is Date Then cal.SetDate(CDate(value))
            Dim dd As New ToolStripDropDown
            dd.Items.Add(New ToolStripControlHost(cal))
            AddHandler cal.DateSelected, Sub(s, e)
                                             dd.Close()
                                             picked(e.Start.Date)
                                         End Sub
            dd.Show(owner, New Point(0, owner.Height))
        End Sub

        Friend Sub ShowList(ByVal owner As Control, ByVal items As IEnumerable(Of Object), ByVal picked As Action(Of Object))
            Dim menu As New ContextMenuStrip
            For Each it As Object In items
                Dim x As Object = it
                menu.Items.Add(CStr(x), Nothing, Sub() picked(x))
            Next
            menu.Show(owner, New Point(0, owner.Height))
        End Sub
    End Module

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph
        Ellipsis
        Combo
        Close
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Class EditorButton
        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub
        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
        Public Property Kind As ButtonPredefines
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public Sub New(ByVal button As EditorButton)
            Me.Button = button
        End Sub
        Public ReadOnly Property Button As EditorButton
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        Simple
        Numeric
        DateTime
        RegEx
    End Enum

    ''' <summary>
    ''' EditMask and MaskType are kept but never applied to typing, unlike DevExpress, where the
    ''' mask restricts and formats what a person enters.
    ''' </summary>
    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ' Settings of an editor, shared by a stand-alone editor (its Properties) or by grid cells (ColumnEdit).
    Public Class RepositoryItem
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Private mReadOnly As Boolean
        Friend OwnerEdit As TextEdit
        Friend IsLoading As Boolean

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public Property AccessibleName As String
        Public Property AllowFocused As Boolean = True
        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default
        ''' <summary>
        ''' Colors and fonts set here are never drawn, unlike DevExpress, which paints the editor
        ''' with them.
        ''' </summary>
        Public ReadOnly Property Appearance As New AppearanceObject

        Public Property [ReadOnly] As Boolean
            Get
                Return mReadOnly
            End Get
            Set(ByVal value As Boolean)
                mReadOnly = value
                If OwnerEdit IsNot Nothing Then OwnerEdit.ReadOnly = value
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            IsLoading = True
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            IsLoading = False
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public ReadOnly Property Mask As New Global.DevExpress.XtraEditors.Mask.MaskProperties
        ''' <summary>
        ''' Applied only to grid-cell editors, where GridView sets it on the open editor; a
        ''' stand-alone TextEdit here ignores it, unlike DevExpress, which applies it to either.
        ''' </summary>
        Public Property CharacterCasing As CharacterCasing
        Public Property NullText As String = ""
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Public ReadOnly Property Buttons As New List(Of EditorButton)
        Public Property TextEditStyle As TextEditStyles

        Public Event ButtonClick As EventHandler(Of ButtonPressedEventArgs)

        ''' <summary>
        ''' The event always reports the first button, or a new Ellipsis one when there are none,
        ''' unlike DevExpress, which reports the button actually pressed.
        ''' </summary>
        Friend Sub RaiseButtonClick(ByVal sender As Object)
            RaiseEvent ButtonClick(sender, New ButtonPressedEventArgs(If(Buttons.Count > 0, Buttons(0), New EditorButton)))
        End Sub
    End Class

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit
        Public Property CloseUpKey As KeyShortcut
    End Class

    Public Class RepositoryItemCalcEdit
        Inherits RepositoryItemPopupBase
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase
        Public ReadOnly Property VistaTimeProperties As New RepositoryItemTimeEdit
        Public Sub New()
            DisplayFormat.FormatType = FormatType.DateTime
            DisplayFormat.FormatString = "d"
            EditFormat.FormatType = FormatType.DateTime
            EditFormat.FormatString = "d"
        End Sub
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase
        Public ReadOnly Property Items As New List(Of Object)
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False

        Public Event CheckedChanged As EventHandler

        Friend Sub RaiseCheckedChanged(ByVal sender As Object)
            RaiseEvent CheckedChanged(sender, EventArgs.Empty)
        End Sub
    End Class

End Namespace
