' Stands in for DevExpress XtraGrid (GridControl, GridView, GridColumn, summaries). Written from the
' program's calls; only the members it uses. The GridControl shows its MainView in a DataGridView;
' the GridView works on the rows of the bound DataTable/DataView (a row handle is the row's index in
' the view) and keeps the focused row.
Imports DevExpress.Data
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    Public Class GridControl
        Inherits UserControl
        Implements System.ComponentModel.ISupportInitialize

        Public Const InvalidRowHandle As Integer = -2147483648
        Friend ReadOnly Grid As New DataGridView
        Private mMainView As BaseView
        Private mDataSource As Object

        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        ''' <summary>
        ''' Held but never applied, unlike DevExpress, where it sets the grid's paint style.
        ''' </summary>
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New()
            Grid.Dock = DockStyle.Fill
            Grid.AllowUserToAddRows = False
            Grid.AllowUserToDeleteRows = False
            Grid.RowHeadersVisible = False
            Grid.AutoGenerateColumns = False
            Grid.BackgroundColor = SystemColors.Window
            Controls.Add(Grid)
        End Sub

        Public ReadOnly Property Views As List(Of BaseView)
            Get
                Return ViewCollection
            End Get
        End Property

        Public Property MainView As BaseView
            Get
                Return mMainView
            End Get
            Set(ByVal value As BaseView)
                mMainView = value
                If value IsNot Nothing Then
                    value.Attach(Me)
                    value.SetDataSource(mDataSource)
                End If
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                If mMainView IsNot Nothing Then mMainView.SetDataSource(value)
            End Set
        End Property

        ''' <summary>
        ''' Does nothing, unlike DevExpress, where BeginInit..EndInit hold back the grid's layout
        ''' updates until initialisation ends; here each setting the designer makes is applied at
        ''' once.
        ''' </summary>
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GridSummaryItem
        Public Property SummaryType As SummaryItemType
        Public Property FieldName As String = ""
        Friend Column As GridColumn

        ' Computed over the view's rows whenever it is read, as the grid keeps its totals current.
        Public ReadOnly Property SummaryValue As Object
            Get
                Dim total As Decimal = 0
                ' Only Sum is computed; every other kind gives Nothing, unlike DevExpress, which
                ' also computes Min, Max, Count and Average.
                If SummaryType <> SummaryItemType.Sum Then Return Nothing
                If Column Is Nothing OrElse Column.View Is Nothing Then Return total
                For i As Integer = 0 To Column.View.RowCount - 1
                    Dim v As Object = Column.View.GetRowCellValue(i, If(FieldName = "", Column.FieldName, FieldName))
                    If v IsNot Nothing AndAlso Not IsDBNull(v) Then total += CDec(v)
                Next
                Return total
            End Get
        End Property
    End Class

    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem
        Public Sub New(ByVal summaryType As SummaryItemType)
            Me.SummaryType = summaryType
        End Sub
        ''' <summary>
        ''' The displayFormat argument is dropped, unlike DevExpress, which uses it to format the
        ''' summary text shown in the footer.
        ''' </summary>
        Public Sub New(ByVal summaryType As SummaryItemType, ByVal fieldName As String, ByVal displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = fieldName
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    ''' <summary>
    ''' Only AllowEdit has any effect here; AllowFocus, AllowMove, FixedWidth and AllowSort change
    ''' nothing, unlike DevExpress, where they limit focusing, dragging, resizing and sorting of the
    ''' column.
    ''' </summary>
    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowFocus As Boolean = True
        Public Property AllowMove As Boolean = True
        Public Property AllowSort As DefaultBoolean = DefaultBoolean.Default
        Public Property FixedWidth As Boolean
    End Class

    Public Class OptionsColumnFilter
        Public Property AllowAutoFilter As Boolean = True
        Public Property AllowFilter As Boolean = True
    End Class

    Public Class GridColumn
        Private mCaption As String = ""
        Private mVisibleIndex As Integer = -1
        Private mWidth As Integer = 75
        Friend View As GridView

        Public Property Name As String = ""
        Public Property FieldName As String = ""
        Public Property ColumnEdit As RepositoryItem
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter
        Public ReadOnly Property Summary As New List(Of GridSummaryItem)

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(ByVal value As String)
                mCaption = value
                If View IsNot Nothing Then View.LayoutChanged()
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return mVisibleIndex
            End Get
            Set(ByVal value As Integer)
                mVisibleIndex = value
                If View IsNot Nothing Then View.LayoutChanged()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisibleIndex >= 0
            End Get
            Set(ByVal value As Boolean)
                If value <> Visible Then VisibleIndex = If(value, 1000, -1)
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = value
                If View IsNot Nothing Then View.LayoutChanged()
            End Set
        End Property

        Public ReadOnly Property ColumnEditName As String
            Get
                Return If(ColumnEdit Is Nothing, "", ColumnEdit.Name)
            End Get
        End Property

        Public ReadOnly Property SummaryItem As GridColumnSummaryItem
            Get
                If Summary.Count = 0 Then Summary.Add(New GridColumnSummaryItem(SummaryItemType.None))
                Summary(0).Column = Me
                Return CType(Summary(0), GridColumnSummaryItem)
            End Get
        End Property
    End Class

    ' Columns(i) by position; Columns(name) by FieldName, Nothing when no column has it.
    Public Class GridColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumn)
        Private ReadOnly mView As GridView

        Friend Sub New(ByVal view As GridView)
            mView = view
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal fieldName As String) As GridColumn
            Get
                Return ColumnByFieldName(fieldName)
            End Get
        End Property

        Public Function ColumnByFieldName(ByVal fieldName As String) As GridColumn
            For Each c As GridColumn In Me
                If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Public Sub AddRange(ByVal columns As GridColumn())
            For Each c As GridColumn In columns
                c.View = mView
                Add(c)
            Next
            mView.LayoutChanged()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public MustInherit Class BaseView
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Public Property Name As String = ""
        Public Property GridControl As GridControl

        Friend MustOverride Sub Attach(ByVal grid As GridControl)
        Friend MustOverride Sub SetDataSource(ByVal source As Object)

        Public Sub Focus()
            If GridControl IsNot Nothing Then GridControl.Focus()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public Sub New(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Class CustomRowCellEditEventArgs
        Inherits EventArgs
        Public Sub New(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal repositoryItem As RepositoryItem)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.RepositoryItem = repositoryItem
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public Property RepositoryItem As RepositoryItem
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property ColumnFilterButton As New AppearanceObject
        Public ReadOnly Property ColumnFilterButtonActive As New AppearanceObject
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property FilterCloseButton As New AppearanceObject
        Public ReadOnly Property FilterPanel As New AppearanceObject
        Public ReadOnly Property FixedLine As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property GroupButton As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        Public ReadOnly Property GroupPanel As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property Preview As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property RowSeparator As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
    End Class

    Public Class GridOptionsBehavior
        ''' <summary>
        ''' Not read here: a view with no columns always gets one per data column, unlike
        ''' DevExpress, where False leaves such a view without columns.
        ''' </summary>
        Public Property AutoPopulateColumns As Boolean = True
    End Class

    ''' <summary>
    ''' These flags are stored only: no column moving, filtering or grouping is offered here, unlike
    ''' DevExpress, where each is available while its flag is True.
    ''' </summary>
    Public Class GridOptionsCustomization
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
    End Class

    Public Class GridOptionsNavigation
        Public Property AutoFocusNewRow As Boolean
    End Class

    Public Class GridOptionsView
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property ShowGroupPanel As Boolean = True
        ''' <summary>
        ''' The row indicator is never shown, as GridControl hides the row headers, unlike
        ''' DevExpress, which shows it while this is True.
        ''' </summary>
        Public Property ShowIndicator As Boolean = True
    End Class

    Public Class GridView
        Inherits BaseView

        Private mGrid As DataGridView
        Private ReadOnly mBinding As New BindingSource
        Private mList As DataView
        Private mSetting As Boolean
        Private mEditButton As Button
        Private mOldValue As Object

        Public Property PaintStyleName As String = ""
        ''' <summary>
        ''' None of these appearances, nor the even and odd row options, is ever drawn, unlike
        ''' DevExpress, which paints rows, headers and cells with them.
        ''' </summary>
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsNavigation As New GridOptionsNavigation
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property Columns As GridColumnCollection

        Public Event CellValueChanged As EventHandler(Of CellValueChangedEventArgs)
        Public Event CustomRowCellEdit As EventHandler(Of CustomRowCellEditEventArgs)
        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event KeyDown As KeyEventHandler
        Public Event GotFocus As EventHandler
        Public Event LostFocus As EventHandler

        Public Sub New()
            Columns = New GridColumnCollection(Me)
        End Sub

#Region "rows"
        Public ReadOnly Property RowCount As Integer
            Get
                Return If(mList Is Nothing, 0, mList.Count)
            End Get
        End Property

        Public Property FocusedRowHandle As Integer
            Get
                If RowCount = 0 Then Return Global.DevExpress.XtraGrid.GridControl.InvalidRowHandle
                Return mBinding.Position
            End Get
            Set(ByVal value As Integer)
                If value < 0 OrElse value >= RowCount Then Return
                CloseEditor()
                mBinding.Position = value
            End Set
        End Property

        Public Sub MoveFirst()
            FocusedRowHandle = 0
        End Sub

        Public Sub MoveNext()
            FocusedRowHandle = mBinding.Position + 1
        End Sub

        Public Sub MoveLast()
            FocusedRowHandle = RowCount - 1
        End Sub

        ' Adds a row to the bound table and focuses it.
        Public Sub AddNewRow()
            ' The new row goes into the table at once and gets an ordinary row handle, unlike
            ' DevExpress, where it sits as a new-item row until it is posted.
            If mList Is Nothing Then Return
            CloseEditor()
            Dim r As DataRow = mList.Table.NewRow()
            mList.Table.Rows.Add(r)
            For i As Integer = 0 To mList.Count - 1
                If mList(i).Row Is r Then mBinding.Position = i
            Next
        End Sub

        Public Sub DeleteRow(ByVal rowHandle As Integer)
            If rowHandle < 0 OrElse rowHandle >= RowCount Then Return
            CloseEditor()
            mList(rowHandle).Row.Delete()
        End Sub

        Public Sub CloseEditor()
            If mGrid IsNot Nothing AndAlso mGrid.IsCurrentCellInEditMode Then mGrid.EndEdit()
        End Sub

        Public Sub UpdateTotalSummary()
            If mGrid IsNot Nothing Then mGrid.Invalidate()
        End Sub

        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal fieldName As String) As Object
            If rowHandle < 0 OrElse rowHandle >= RowCount OrElse Not mList.Table.Columns.Contains(fieldName) Then Return Nothing
            Return mList(rowHandle)(fieldName)
        End Function

        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal column As GridColumn) As Object
            If column Is Nothing Then Return Nothing
            Return GetRowCellValue(rowHandle, column.FieldName)
        End Function

        Public Function GetFocusedRowCellValue(ByVal fieldName As String) As Object
            Return GetRowCellValue(FocusedRowHandle, fieldName)
        End Function

        Public Function GetFocusedRowCellValue(ByVal column As GridColumn) As Object
            Return GetRowCellValue(FocusedRowHandle, column)
        End Function

        ' Writes into the bound row and raises CellValueChanged, as an edit by a person does.
        Public Sub SetRowCellValue(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal value As Object)
            If column Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= RowCount Then Return
            If Not mList.Table.Columns.Contains(column.FieldName) Then Return
            mSetting = True
            Try
                mList(rowHandle)(column.FieldName) = If(value Is Nothing, DBNull.Value, value)
                ' An editor open on this cell shows the new value instead of writing its own back.
                If mGrid IsNot Nothing AndAlso mGrid.IsCurrentCellInEditMode AndAlso mGrid.CurrentCell.RowIndex = rowHandle _
                    AndAlso ColumnAt(mGrid.CurrentCell.ColumnIndex) Is column Then
                    mGrid.RefreshEdit()
                    mOldValue = GetRowCellValue(rowHandle, column)
                End If
            Finally
                mSetting = False
            End Try
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, column, GetRowCellValue(rowHandle, column)))
        End Sub

        Public Sub SetFocusedRowCellValue(ByVal column As GridColumn, ByVal value As Object)
            SetRowCellValue(FocusedRowHandle, column, value)
        End Sub
#End Region

#Region "display"
        Friend Overrides Sub Attach(ByVal grid As GridControl)
            If mGrid IsNot Nothing Then Return
            GridControl = grid
            mGrid = grid.Grid
            AddHandler mGrid.CellBeginEdit, AddressOf Grid_CellBeginEdit
            AddHandler mGrid.CellValueChanged, AddressOf Grid_CellValueChanged
            AddHandler mGrid.CellFormatting, AddressOf Grid_CellFormatting
            AddHandler mGrid.CellContentClick, Sub(s, e) ToggleCheck(e.RowIndex, e.ColumnIndex)
            AddHandler mGrid.CurrentCellChanged, AddressOf Grid_CurrentCellChanged
            AddHandler mGrid.EditingControlShowing, AddressOf Grid_EditingControlShowing
            AddHandler mGrid.DataError, Sub(s, e) e.ThrowException = False
            AddHandler mGrid.Click, Sub(s, e) RaiseEvent Click(Me, e)
            AddHandler mGrid.DoubleClick, Sub(s, e) RaiseEvent DoubleClick(Me, e)
            AddHandler mGrid.KeyDown, Sub(s, e) RaiseEvent KeyDown(Me, e)
            AddHandler grid.Enter, Sub(s, e) RaiseEvent GotFocus(Me, e)
            AddHandler grid.Leave, Sub(s, e) RaiseEvent LostFocus(Me, e)
        End Sub

        ' The open editor is closed before the rebinding. Mono's BindingSource clears a bound view's
        ' RowFilter (it sets its own empty Filter on the list), so the view gets its filter back.
        Friend Overrides Sub SetDataSource(ByVal source As Object)
            CloseEditor()
            If TypeOf source Is DataSet AndAlso CType(source, DataSet).Tables.Count > 0 Then source = CType(source, DataSet).Tables(0)
            If TypeOf source Is DataTable Then source = CType(source, DataTable).DefaultView
            ' Any source other than a DataSet, DataTable or DataView leaves the view with no rows,
            ' unlike DevExpress, which also binds lists such as IList and IBindingList.
            mList = TryCast(source, DataView)
            Dim filter As String = mList?.RowFilter
            mBinding.DataSource = mList
            If mList IsNot Nothing Then mList.RowFilter = filter
            If mGrid IsNot Nothing Then
                mGrid.DataSource = mBinding
                LayoutChanged()
            End If
        End Sub

        ' The grid shows the visible columns in VisibleIndex order.
        Friend Sub LayoutChanged()
            If mGrid Is Nothing OrElse mList Is Nothing Then Return
            mGrid.Columns.Clear()
            mGrid.AutoGenerateColumns = (Columns.Count = 0)
            If Columns.Count = 0 Then
                mGrid.DataSource = Nothing
                mGrid.DataSource = mBinding
                Return
            End If
            For Each c As GridColumn In Columns.Where(Function(x) x.Visible).OrderBy(Function(x) x.VisibleIndex)
                Dim dc As DataGridViewColumn
                Dim ck As RepositoryItemCheckEdit = TryCast(c.ColumnEdit, RepositoryItemCheckEdit)
                If ck IsNot Nothing Then
                    dc = New DataGridViewCheckBoxColumn
                    dc.ValueType = GetType(Boolean)
                Else
                    dc = New DataGridViewTextBoxColumn
                End If
                dc.DataPropertyName = c.FieldName
                dc.HeaderText = c.Caption
                dc.Width = Math.Max(c.Width, 5)
                dc.Tag = c
                dc.ReadOnly = ck IsNot Nothing OrElse Not c.OptionsColumn.AllowEdit
                dc.SortMode = DataGridViewColumnSortMode.NotSortable
                Dim te As RepositoryItemTextEdit = TryCast(c.ColumnEdit, RepositoryItemTextEdit)
                dc.DefaultCellStyle.Format = c.DisplayFormat.FormatString
                If dc.DefaultCellStyle.Format = "" AndAlso te IsNot Nothing Then dc.DefaultCellStyle.Format = te.DisplayFormat.FormatString
                If dc.DefaultCellStyle.Format = "" AndAlso mList.Table.Columns.Contains(c.FieldName) AndAlso
                    mList.Table.Columns(c.FieldName).DataType Is GetType(Date) Then dc.DefaultCellStyle.Format = "d"
                If TypeOf te Is RepositoryItemCalcEdit OrElse c.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far Then
                    dc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End If
                mGrid.Columns.Add(dc)
            Next
        End Sub

        Private Function ColumnAt(ByVal index As Integer) As GridColumn
            If index < 0 OrElse index >= mGrid.Columns.Count Then Return Nothing
            Return TryCast(mGrid.Columns(index).Tag, GridColumn)
        End Function

        Private Sub Grid_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs)
            mOldValue = GetRowCellValue(e.RowIndex, ColumnAt(e.ColumnIndex))
        End Sub

        ' Raised when a person's edit of a cell has changed its value.
        Private Sub Grid_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            Dim c As GridColumn = ColumnAt(e.ColumnIndex)
            If mSetting OrElse c Is Nothing OrElse e.RowIndex < 0 Then Return
            Dim v As Object = GetRowCellValue(e.RowIndex, c)
            If Object.Equals(v, mOldValue) Then Return
            mOldValue = v
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(e.RowIndex, c, v))
        End Sub

        ' A check cell shows ValueChecked as ticked; a click (or Space) on it flips it between
        ' ValueChecked and ValueUnchecked and raises CheckedChanged.
        Private Sub Grid_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
            Dim ck As RepositoryItemCheckEdit = TryCast(ColumnAt(e.ColumnIndex)?.ColumnEdit, RepositoryItemCheckEdit)
            If ck Is Nothing Then Return
            e.Value = Object.Equals(e.Value, ck.ValueChecked) OrElse (TypeOf e.Value Is String AndAlso CStr(e.Value) = CStr(ck.ValueChecked))
            e.FormattingApplied = True
        End Sub

        Private Sub ToggleCheck(ByVal rowIndex As Integer, ByVal columnIndex As Integer)
            Dim c As GridColumn = ColumnAt(columnIndex)
            Dim ck As RepositoryItemCheckEdit = TryCast(c?.ColumnEdit, RepositoryItemCheckEdit)
            If ck Is Nothing OrElse rowIndex < 0 OrElse Not c.OptionsColumn.AllowEdit Then Return
            Dim v As Object = GetRowCellValue(rowIndex, c)
            Dim isOn As Boolean = Object.Equals(v, ck.ValueChecked) OrElse (TypeOf v Is String AndAlso CStr(v) = CStr(ck.ValueChecked))
            SetRowCellValue(rowIndex, c, If(isOn, ck.ValueUnchecked, ck.ValueChecked))
            ck.RaiseCheckedChanged(ck)
        End Sub

        Private Sub Grid_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
            If mGrid.CurrentCell Is Nothing Then Return
            Dim c As GridColumn = ColumnAt(mGrid.CurrentCell.ColumnIndex)
            ' Raised only when the current cell moves, and any RepositoryItem the handler sets is
            ' ignored, unlike DevExpress, which raises it per cell and uses the editor the handler
            ' assigns.
            If c IsNot Nothing Then RaiseEvent CustomRowCellEdit(Me, New CustomRowCellEditEventArgs(mGrid.CurrentCell.RowIndex, c, c.ColumnEdit))
        End Sub

        ' Cells whose editor has a button (button edit, combo box, date) get one in the open editor.
        Private Sub Grid_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs)
            Dim c As GridColumn = ColumnAt(mGrid.CurrentCell.ColumnIndex)
            Dim be As RepositoryItemButtonEdit = TryCast(c?.ColumnEdit, RepositoryItemButtonEdit)
            RemoveHandler e.Control.KeyDown, AddressOf Editor_KeyDown
            AddHandler e.Control.KeyDown, AddressOf Editor_KeyDown
            If mEditButton IsNot Nothing AndAlso Not mEditButton.IsDisposed AndAlso mEditButton.Parent IsNot Nothing Then mEditButton.Parent.Controls.Remove(mEditButton)
            mEditButton = Nothing
            If TypeOf e.Control Is TextBox Then
                CType(e.Control, TextBox).CharacterCasing = If(be Is Nothing, CharacterCasing.Normal, be.CharacterCasing)
                CType(e.Control, TextBox).ReadOnly = be IsNot Nothing AndAlso be.TextEditStyle <> TextEditStyles.Standard
            End If
            If be Is Nothing OrElse TypeOf be Is RepositoryItemCalcEdit Then Return
            mEditButton = New Button With {.Text = "...", .Dock = DockStyle.Right, .Width = 20, .TabStop = False, .Cursor = Cursors.Default, .Tag = be}
            AddHandler mEditButton.Click, AddressOf EditButton_Click
            e.Control.Controls.Add(mEditButton)
        End Sub

        Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        Private Sub EditButton_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim button As Button = CType(sender, Button)
            Dim editor As Control = button.Parent
            Dim pick As Action(Of Object) = Sub(v)
                                                 editor.Text = CStr(v)
                                                 CloseEditor()
                                             End Sub
            If TypeOf button.Tag Is RepositoryItemComboBox Then
                DropDowns.ShowList(editor, CType(button.Tag, RepositoryItemComboBox).Items, pick)
            ElseIf TypeOf button.Tag Is RepositoryItemDateEdit Then
                Dim d As Date
                DropDowns.ShowCalendar(editor, If(Date.TryParse(editor.Text, d), CObj(d), Nothing), Sub(x) pick(x.ToString(mGrid.CurrentCell.InheritedStyle.Format)))
            Else
                CType(button.Tag, RepositoryItemButtonEdit).RaiseButtonClick(editor)
            End If
        End Sub
#End Region

    End Class

End Namespace
