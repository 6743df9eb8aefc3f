' Stand-in for DevComponents DotNetBar (the main window's ribbon, its menus, buttons and side bar).
' No registry here serves it; written from the program's own calls, with only the members it uses.
' The ribbon shows its tabs and their panels, the quick toolbar and the start menu as plain WinForms
' controls, and every item raises Click when a person clicks it. Styling properties are kept and do
' nothing else.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace DevComponents.DotNetBar

    Public Enum eButtonStyle
        [Default]
        ImageAndText
    End Enum
    Public Enum eCornerType
        [Default]
        Square
        Rounded
    End Enum
    Public Enum eDotNetBarStyle
        Office2010
    End Enum
    Public Enum eExplorerBarStockStyle
        SilverSpecial
    End Enum
    Public Enum eHotTrackingStyle
        Standard
        Color
    End Enum
    Public Enum eImagePosition
        Left
        Top
    End Enum
    Public Enum eOrientation
        Horizontal
        Vertical
    End Enum
    Public Enum eStyle
        Office2007Blue
        Office2007Silver
        Office2007Black
    End Enum
    Public Enum eStyleBorderType
        None
        Solid
    End Enum

    ''' <summary>The look of an element; kept only.</summary>
    Public Class ElementStyle
        Public Property [Class] As String
        Public Property CornerType As eCornerType
        Public Property CornerTypeTopLeft As eCornerType
        Public Property CornerTypeTopRight As eCornerType
        Public Property CornerDiameter As Integer
        Public Property BackColor As Drawing.Color
        Public Property BackColor2 As Drawing.Color
        Public Property BackColorGradientAngle As Integer
        Public Property TextColor As Drawing.Color
        Public Property BorderColor As Drawing.Color
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderRight As eStyleBorderType
        Public Property BorderBottomWidth As Integer
        Public Property BorderLeftWidth As Integer
        Public Property BorderRightWidth As Integer
    End Class

    Public Class SubItemsCollection
        Inherits List(Of BaseItem)
        Public Overloads Sub AddRange(items As BaseItem())
            MyBase.AddRange(items)
        End Sub
    End Class

    ''' <summary>An item of a menu, toolbar or side bar; Click reaches the program's handler.</summary>
    Public Class BaseItem
        Inherits Component
        Public Event Click As EventHandler
        Friend Event Changed As EventHandler
        Private mText As String
        Private mVisible As Boolean = True
        Public Property Name As String
        Public Property Text As String
            Get
                Return mText
            End Get
            Set(value As String)
                mText = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property Cursor As Cursor
        Public Property GlobalItem As Boolean
        Public Property BeginGroup As Boolean
        Public ReadOnly Property SubItems As New SubItemsCollection
        Public Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ButtonItem
        Inherits BaseItem
        Public Property Image As Drawing.Image
        Public Property Icon As Drawing.Icon
        Public Property ImageIndex As Integer = -1
        Public Property ButtonStyle As eButtonStyle
        Public Property ForeColor As Drawing.Color
        Public Property HotForeColor As Drawing.Color
        Public Property HotFontUnderline As Boolean
        Public Property HotTrackingStyle As eHotTrackingStyle
        Public Property ImagePaddingHorizontal As Integer
        Public Property ImagePaddingVertical As Integer
        Public Property ImagePosition As eImagePosition
        Public Property SubItemsExpandWidth As Integer
        Public Property AutoExpandOnClick As Boolean
        Public Property CanCustomize As Boolean
        Public Property ShowSubItems As Boolean = True
    End Class

    Public Class Office2007StartButton
        Inherits ButtonItem
    End Class

    Public Class ItemContainer
        Inherits BaseItem
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property TitleStyle As New ElementStyle
        Public Property ItemSpacing As Integer
        Public Property LayoutOrientation As eOrientation
        Public Property MinimumSize As Drawing.Size
    End Class

    Public Class RibbonTabItem
        Inherits ButtonItem
        Public Property Checked As Boolean
        Public Property Panel As RibbonPanel
    End Class

    Public Class RibbonPanel
        Inherits Panel
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public ReadOnly Property Style As New ElementStyle
        Public ReadOnly Property StyleMouseDown As New ElementStyle
        Public ReadOnly Property StyleMouseOver As New ElementStyle
    End Class

    ''' <summary>A button on a ribbon panel; with sub items it drops them down as a menu on click.</summary>
    Public Class ButtonX
        Inherits Button
        Public Property AutoExpandOnClick As Boolean
        Public ReadOnly Property SubItems As New SubItemsCollection
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If SubItems.Count > 0 Then
                Dim menu As New ContextMenuStrip
                RibbonControl.AddMenuItems(menu.Items, SubItems)
                menu.Show(Me, New Drawing.Point(0, Height))
            End If
        End Sub
    End Class

    Public Class SystemTextHolder
        Public Property MaximizeRibbonText As String
        Public Property MinimizeRibbonText As String
        Public Property QatAddItemText As String
        Public Property QatCustomizeMenuLabel As String
        Public Property QatCustomizeText As String
        Public Property QatDialogAddButton As String
        Public Property QatDialogCancelButton As String
        Public Property QatDialogCaption As String
        Public Property QatDialogCategoriesLabel As String
        Public Property QatDialogOkButton As String
        Public Property QatDialogPlacementCheckbox As String
        Public Property QatDialogRemoveButton As String
        Public Property QatPlaceAboveRibbonText As String
        Public Property QatPlaceBelowRibbonText As String
        Public Property QatRemoveItemText As String
    End Class

    ''' <summary>The ribbon: a quick toolbar (with the start menu), a row of tabs and the checked tab's panel.</summary>
    Public Class RibbonControl
        Inherits Control
        Private ReadOnly mBar As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}
        Private ReadOnly mTabs As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}
        Public ReadOnly Property Items As New SubItemsCollection
        Public ReadOnly Property QuickToolbarItems As New SubItemsCollection
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property SystemText As New SystemTextHolder
        Public Property CaptionVisible As Boolean
        Public Property KeyTipsFont As Drawing.Font
        Public Property Style As eDotNetBarStyle
        Public Property TabGroupHeight As Integer
        Public Property UseCustomizeDialog As Boolean
        Public Property Office2007ColorTable As Rendering.eOffice2007ColorScheme

        ''' <summary>
        ''' The tabs and quick toolbar items are read only here, once, when the control is created.
        ''' Items added to or removed from Items or QuickToolbarItems after that never appear in
        ''' this stub, while DotNetBar's ribbon shows items added at run time.
        ''' </summary>
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            Controls.Add(mTabs)
            Controls.Add(mBar)
            ' After a modal dialog Mono leaves it to a window manager to give the form back its focus; where there is none, the ribbon (the form's active control) takes it back.
            AddHandler EnabledChanged, Sub() If Enabled AndAlso FindForm().ActiveControl Is Me Then Focus()
            AddMenuItems(mBar.Items, QuickToolbarItems)
            For Each tab As RibbonTabItem In Items.OfType(Of RibbonTabItem)()
                Dim t As RibbonTabItem = tab
                Dim b As New ToolStripButton(t.Text) With {.Tag = t}
                AddHandler b.Click, Sub() SelectTab(t)
                ' Only a tab's text follows later changes. Setting Visible to False on a tab
                ' leaves its button in the tab row in this stub, whereas DotNetBar takes a hidden
                ' tab out of the row.
                AddHandler t.Changed, Sub() b.Text = t.Text
                mTabs.Items.Add(b)
            Next
            Dim first = Items.OfType(Of RibbonTabItem)().FirstOrDefault(Function(x) x.Checked)
            If first IsNot Nothing Then SelectTab(first) Else SelectFirstVisibleRibbonTab()
            Height = Math.Max(Height, mBar.Height + mTabs.Height + 48)
        End Sub

        Private Sub SelectTab(tab As RibbonTabItem)
            For Each t As RibbonTabItem In Items.OfType(Of RibbonTabItem)()
                t.Checked = t Is tab
                If t.Panel IsNot Nothing Then t.Panel.Visible = t.Checked
            Next
            For Each b As ToolStripButton In mTabs.Items.OfType(Of ToolStripButton)()
                b.Text = CType(b.Tag, RibbonTabItem).Text
                b.Checked = b.Tag Is tab
            Next
            If tab.Panel IsNot Nothing Then tab.Panel.BringToFront()
        End Sub

        Public Sub SelectFirstVisibleRibbonTab()
            Dim first = Items.OfType(Of RibbonTabItem)().FirstOrDefault(Function(x) x.Visible)
            If first IsNot Nothing Then SelectTab(first)
        End Sub

        ''' <summary>Shows items as menu entries (containers are flattened); each click raises the item's Click.</summary>
        Friend Shared Sub AddMenuItems(target As ToolStripItemCollection, items As IEnumerable(Of BaseItem))
            For Each it As BaseItem In items
                Dim item As BaseItem = it
                If TypeOf item Is ItemContainer Then
                    AddMenuItems(target, item.SubItems)
                    Continue For
                End If
                Dim b = If(TypeOf item Is ButtonItem, CType(item, ButtonItem), Nothing)
                Dim m As New ToolStripMenuItem(item.Text) With {.Name = item.Name, .Visible = item.Visible}
                If b IsNot Nothing AndAlso b.Image IsNot Nothing AndAlso b.Image.Width > 1 Then m.Image = b.Image
                If item.SubItems.Count > 0 Then AddMenuItems(m.DropDownItems, item.SubItems)
                AddHandler m.Click, Sub()
                                        If item.SubItems.Count = 0 Then item.RaiseClick()
                                    End Sub
                AddHandler item.Changed, Sub()
                                             m.Text = item.Text
                                             m.Visible = item.Visible
                                         End Sub
                target.Add(m)
            Next
        End Sub
    End Class

    ''' <summary>The side bar: a title per group and a button per item.</summary>
    Public Class ExplorerBar
        Inherits FlowLayoutPanel
        Implements ISupportInitialize
        Public ReadOnly Property Groups As New SubItemsCollection
        Public ReadOnly Property BackStyle As New ElementStyle
        Public Property GroupImages As ImageList
        Public Property Images As ImageList
        Public Property StockStyle As eExplorerBarStockStyle
        Public Property ThemeAware As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' The title labels and buttons are built once, from the groups present at EndInit. Groups
        ''' or items added afterwards are never shown in this stub, while DotNetBar's ExplorerBar
        ''' shows groups added at run time.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            FlowDirection = FlowDirection.TopDown
            WrapContents = False
            AutoScroll = True
            For Each g As BaseItem In Groups
                Controls.Add(New Label With {.Text = g.Text, .AutoSize = True, .Font = New Drawing.Font(Font, Drawing.FontStyle.Bold)})
                For Each it As BaseItem In g.SubItems
                    Dim item As BaseItem = it
                    Dim b As New Button With {.Text = item.Text, .Name = item.Name, .Width = Math.Max(Width - 12, 80), .Height = 30, .Visible = item.Visible}
                    AddHandler b.Click, Sub() item.RaiseClick()
                    AddHandler item.Changed, Sub()
                                                 b.Text = item.Text
                                                 b.Visible = item.Visible
                                             End Sub
                    Controls.Add(b)
                Next
            Next
        End Sub
    End Class

    Public Class ExplorerBarGroupItem
        Inherits BaseItem
        Public ReadOnly Property BackStyle As New ElementStyle
        Public ReadOnly Property TitleStyle As New ElementStyle
        Public ReadOnly Property TitleHotStyle As New ElementStyle
        ''' <summary>
        ''' Expanded is only stored. The stub always lists every item of each group, whereas
        ''' DotNetBar's ExplorerBar collapses a group whose Expanded is False.
        ''' </summary>
        Public Property Expanded As Boolean
        Public Property StockStyle As eExplorerBarStockStyle
    End Class

    Public Class StyleManager
        Inherits Component
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Property ManagerStyle As eStyle
        Public Property MetroColorParameters As Metro.ColorTables.MetroColorGeneratorParameters
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Metro.ColorTables
    Public Class MetroColorGeneratorParameters
        Public Sub New(canvasColor As Drawing.Color, baseColor As Drawing.Color)
            Me.CanvasColor = canvasColor
            Me.BaseColor = baseColor
        End Sub
        Public ReadOnly Property CanvasColor As Drawing.Color
        Public ReadOnly Property BaseColor As Drawing.Color
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Rendering
    Public Enum eOffice2007ColorScheme
        Blue
        Black
        Silver
    End Enum
End Namespace
