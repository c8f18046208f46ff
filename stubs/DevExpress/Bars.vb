' Stand-in for DevExpress WinForms (not DevExpress code): DevExpress.XtraBars (bar manager, toolbars, bar items,
' popup menus), .Ribbon (RibbonForm, RibbonControl) and .Docking (DockManager, DockPanel), on plain WinForms.
' Bars become ToolStrips in their BarDockControl, ribbon pages ToolStrips under a strip of page headers.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars

    Public Enum BarDockStyle
        Top
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        CaptionGlyph
    End Enum

    Public Enum BarItemVisibility
        Always
        Never
    End Enum

    Public Enum BarLinkUserDefines
        PaintStyle
    End Enum

    Public Enum CheckBoxVisibility
        BeforeText
    End Enum

    Public Class BarShortcut
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As Keys
    End Class

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As BarItem
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class BarItemAppearances
        Public ReadOnly Property Normal As New AppearanceObject
    End Class

    ''' <summary>A command; each of its links (toolbar, ribbon group, sub menu, popup) is shown as a ToolStripItem.</summary>
    Public MustInherit Class BarItem
        Inherits Component
        Private ReadOnly views As New List(Of ToolStripItem)
        Private _caption As String = ""
        Private _enabled As Boolean = True
        Private _visibility As BarItemVisibility

        Public Event ItemClick As ItemClickEventHandler

        Public Property Id As Integer
        Public Property Name As String
        Public Property ItemShortcut As BarShortcut
        Public Property PaintStyle As BarItemPaintStyle
        Public ReadOnly Property ImageOptions As New ImageOptions
        Public ReadOnly Property ItemAppearance As New BarItemAppearances

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                UpdateViews()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                UpdateViews()
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(value As BarItemVisibility)
                _visibility = value
                UpdateViews()
            End Set
        End Property

        ''' <summary>Raises ItemClick as a click on one of its links does (nothing when disabled or hidden), after the text
        ''' typed into an editor is taken as its value.</summary>
        Public Sub PerformClick()
            If Not _enabled OrElse _visibility = BarItemVisibility.Never Then Return
            XtraEditors.TextEdit.CommitPending()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        Protected Overridable Function NewView() As ToolStripItem
            Return New ToolStripButton()
        End Function

        ''' <summary>A new view of one link: image and caption, or the image alone in the Standard paint style.</summary>
        Friend Function CreateView(style As BarItemPaintStyle) As ToolStripItem
            Dim view = NewView()
            view.Image = If(ImageOptions.Image, ImageOptions.LargeImage)
            If style = BarItemPaintStyle.Standard AndAlso view.Image IsNot Nothing Then view.DisplayStyle = ToolStripItemDisplayStyle.Image
            Dim back = ItemAppearance.Normal
            If back.Options.UseBackColor Then view.BackColor = back.BackColor
            If TypeOf view IsNot ToolStripDropDownButton Then AddHandler view.Click, Sub() PerformClick()
            views.Add(view)
            UpdateView(view)
            Return view
        End Function

        Protected Overridable Sub UpdateView(view As ToolStripItem)
            view.Text = _caption
            view.ToolTipText = _caption.Replace("&&", "&")
            view.Enabled = _enabled
            view.Visible = _visibility <> BarItemVisibility.Never
        End Sub

        Protected Sub UpdateViews()
            For Each view In views
                UpdateView(view)
            Next
        End Sub

        ''' <summary>Makes the items' ItemShortcut keys pressed anywhere on <paramref name="host"/>'s form raise ItemClick.</summary>
        Friend Shared Sub HookShortcuts(host As Control, items As List(Of BarItem))
            Dim form = TryCast(host, Form)
            If form Is Nothing Then Return
            form.KeyPreview = True
            AddHandler form.KeyDown,
                Sub(sender As Object, e As KeyEventArgs)
                    If e.Handled Then Return
                    Dim item = items.FirstOrDefault(Function(i) i.ItemShortcut IsNot Nothing AndAlso i.ItemShortcut.Key = e.KeyData AndAlso
                                                            i.Enabled AndAlso i.Visibility <> BarItemVisibility.Never)
                    If item Is Nothing Then Return
                    e.Handled = True
                    e.SuppressKeyPress = True
                    item.PerformClick()
                End Sub
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    Public Class BarStaticItem
        Inherits BarItem

        Protected Overrides Function NewView() As ToolStripItem
            Return New ToolStripLabel()
        End Function
    End Class

    Public Class BarHeaderItem
        Inherits BarStaticItem
    End Class

    Public Class BarEditItem
        Inherits BarItem

        Public Property Edit As RepositoryItem
    End Class

    Public Class BarCheckItem
        Inherits BarItem

        ''' <summary>
        ''' Setting Checked from code after a view exists does not update that view, and there is no
        ''' CheckedChanged event in this stub, unlike DevExpress, which updates its links and raises
        ''' CheckedChanged.
        ''' </summary>
        Public Property Checked As Boolean
        Public Property BindableChecked As Boolean
        Public Property CheckBoxVisibility As CheckBoxVisibility

        Protected Overrides Function NewView() As ToolStripItem
            Dim view As New ToolStripButton() With {.CheckOnClick = True, .Checked = Checked}
            AddHandler view.CheckedChanged, Sub() Checked = view.Checked
            Return view
        End Function
    End Class

    Public Class BarSubItem
        Inherits BarItem

        Public ReadOnly Property LinksPersistInfo As New BarLinkCollection

        Protected Overrides Function NewView() As ToolStripItem
            Dim view As New ToolStripDropDownButton()
            LinksPersistInfo.Fill(view.DropDownItems)
            Return view
        End Function
    End Class

    ''' <summary>One link of an item in a bar, sub menu, ribbon group or popup menu.</summary>
    Public Class LinkPersistInfo
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.New(userDefine, item, "", False, True, False, 0, Nothing, paintStyle)
        End Sub

        ''' <summary>
        ''' Only item, beginGroup and paintStyle are kept in this stub. A link passed visible False
        ''' is still shown, unlike DevExpress, which hides it.
        ''' </summary>
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, keyTip As String, beginGroup As Boolean, visible As Boolean,
                       mostRecentlyUsed As Boolean, width As Integer, glyph As Image, paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.BeginGroup = beginGroup
            Me.PaintStyle = paintStyle
        End Sub

        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
        Public ReadOnly Property PaintStyle As BarItemPaintStyle
    End Class

    Public Class BarLinkCollection
        Inherits List(Of LinkPersistInfo)

        Public Overloads Sub Add(item As BarItem, Optional beginGroup As Boolean = False)
            Add(New LinkPersistInfo(BarLinkUserDefines.PaintStyle, item, "", beginGroup, True, False, 0, Nothing, BarItemPaintStyle.CaptionGlyph))
        End Sub

        ''' <summary>Appends a view of every link to <paramref name="target"/>, a separator before each group.</summary>
        Friend Sub Fill(target As ToolStripItemCollection)
            For Each link In Me
                If link.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator())
                target.Add(link.Item.CreateView(link.PaintStyle))
            Next
        End Sub
    End Class

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawBorder As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property MinHeight As Integer
        Public Property MultiLine As Boolean
        Public Property UseWholeRow As Boolean
    End Class

    ''' <summary>A toolbar: its links are shown in a ToolStrip inside the manager's top BarDockControl.</summary>
    Public Class Bar
        ''' <summary>
        ''' DockStyle, DockCol, DockRow and every BarOptions value except MinHeight are ignored in
        ''' this stub, so all bars stack at the top in list order. DevExpress instead places each
        ''' bar at its own dock side, row and column.
        ''' </summary>
        Public Property BarName As String
        Public Property Text As String
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle
        Public ReadOnly Property LinksPersistInfo As New BarLinkCollection
        Public ReadOnly Property OptionsBar As New BarOptions
    End Class

    Public Class BarDockControl
        Inherits Panel

        Public Property Manager As BarManager
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize
        Private _form As Control
        Private built As Boolean

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public Property DockManager As Docking.DockManager
        Public Property MainMenu As Bar
        Public Property MaxItemId As Integer

        Public Property Form As Control
            Get
                Return _form
            End Get
            Set(value As Control)
                _form = value
                BarItem.HookShortcuts(value, Items)
            End Set
        End Property

        Public Sub SetPopupContextMenu(control As Control, menu As PopupMenu)
            control.ContextMenuStrip = menu?.Strip
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' Toolbars are built only once here, so bars, links or items added after EndInit never
            ' appear, and nothing is shown without a top BarDockControl. DevExpress updates its
            ' bars at run time.
            If built Then Return
            built = True
            Dim host = DockControls.FirstOrDefault(Function(d) d.Dock = DockStyle.Top)
            If host Is Nothing OrElse Bars.Count = 0 Then Return
            Dim height = 0
            For Each bar In Bars
                Dim strip As New ToolStrip() With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top, .Text = bar.Text}
                bar.LinksPersistInfo.Fill(strip.Items)
                strip.MinimumSize = New Size(0, bar.OptionsBar.MinHeight)
                host.Controls.Add(strip)
                height += Math.Max(strip.PreferredSize.Height, bar.OptionsBar.MinHeight)
            Next
            host.Height = height
        End Sub
    End Class

    ''' <summary>A context menu of item links, shown by the controls given to BarManager.SetPopupContextMenu.</summary>
    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize
        Friend ReadOnly Strip As New ContextMenuStrip()

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property ItemLinks As New BarLinkCollection
        Public Property Name As String
        Public Property Ribbon As Ribbon.RibbonControl

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' The menu is filled once, so ItemLinks added after EndInit are never shown in this
            ' stub, unlike DevExpress, which shows the current links each time the menu opens.
            If Strip.Items.Count = 0 Then ItemLinks.Fill(Strip.Items)
        End Sub
    End Class

    Public Class FormAssistant
        Inherits Component
    End Class

End Namespace

Namespace DevExpress.XtraBars.Ribbon

    Public Enum RibbonControlColorScheme
        Blue
    End Enum

    Public Enum RibbonControlStyle
        Office2019
    End Enum

    Public Enum ShowPageHeadersMode
        Show
    End Enum

    ''' <summary>A form with a RibbonControl: the ribbon items' shortcuts work on the whole form.</summary>
    Public Class RibbonForm
        Inherits DevExpress.XtraEditors.XtraForm
        Private _ribbon As RibbonControl

        Public ReadOnly Property Appearance As New AppearanceObject

        Public Property Ribbon As RibbonControl
            Get
                Return _ribbon
            End Get
            Set(value As RibbonControl)
                _ribbon = value
                If value IsNot Nothing Then BarItem.HookShortcuts(Me, value.Items)
            End Set
        End Property

        ' Mono's WinForms has no Control.DeviceDpi, Form.OnDpiChanged or its DpiChangedEventArgs (devexpress.md §0
        ' trap 1), so nothing here may name them: a fixed 96 DPI, and no DPI change is ever raised.
        Public Shadows ReadOnly Property DeviceDpi As Integer = 96

        Protected Overridable Shadows Sub OnDpiChanged(e As DpiChangedEventArgs)
        End Sub
    End Class

    Public Class RibbonPage
        Public Property Name As String
        Public Property Text As String
        Public ReadOnly Property Groups As New List(Of RibbonPageGroup)
        Friend Strip As ToolStrip
        Friend Header As ToolStripButton
    End Class

    Public Class RibbonPageGroup
        Public Property Name As String
        Public Property Text As String
        Public ReadOnly Property ItemLinks As New BarLinkCollection
    End Class

    Public Class RibbonOptionsPageCategories
        Public Property ShowCaptions As Boolean = True
    End Class

    Public Class RibbonQuickAccessToolbar
        Public Property ShowCustomizeItem As Boolean = True
    End Class

    ''' <summary>Docked at the top: a strip of page headers over the selected page's ToolStrip (groups split by separators).</summary>
    Public Class RibbonControl
        Inherits Control
        Implements ISupportInitialize
        Private ReadOnly headers As New ToolStrip() With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top}
        Private built As Boolean

        Public Sub New()
            Dock = DockStyle.Top
        End Sub

        Public ReadOnly Property ExpandCollapseItem As BarItem = New BarButtonItem()
        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property Pages As New List(Of RibbonPage)
        Public ReadOnly Property OptionsPageCategories As New RibbonOptionsPageCategories
        Public ReadOnly Property Toolbar As New RibbonQuickAccessToolbar
        Public Property ColorScheme As RibbonControlColorScheme
        Public Property RibbonStyle As RibbonControlStyle
        Public Property MaxItemId As Integer
        Public Property ShowApplicationButton As DefaultBoolean
        Public Property ShowExpandCollapseButton As DefaultBoolean
        Public Property ShowPageHeadersInFormCaption As DefaultBoolean
        Public Property ShowPageHeadersMode As ShowPageHeadersMode
        Public Property ShowToolbarCustomizeItem As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' The ribbon is built once in this stub, so later pages, groups or links never appear.
            ' Group Text is never shown, and ColorScheme, RibbonStyle, the quick access toolbar
            ' and the application and expand buttons have no effect, unlike DevExpress, which
            ' shows group captions and these elements.
            If built Then Return
            built = True
            For Each page In Pages
                Dim strip As New ToolStrip() With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top, .Visible = False}
                For Each group In page.Groups
                    If strip.Items.Count > 0 Then strip.Items.Add(New ToolStripSeparator())
                    group.ItemLinks.Fill(strip.Items)
                Next
                Dim selected = page
                page.Strip = strip
                page.Header = New ToolStripButton(page.Text)
                AddHandler page.Header.Click, Sub() SelectPage(selected)
                headers.Items.Add(page.Header)
                Controls.Add(strip)
            Next
            ' Added last, so that it is docked first and stays above the page strips.
            Controls.Add(headers)
            SelectPage(Pages.FirstOrDefault())
        End Sub

        Private Sub SelectPage(page As RibbonPage)
            For Each p In Pages
                p.Strip.Visible = p Is page
                p.Header.Checked = p Is page
            Next
            Height = headers.PreferredSize.Height + If(page?.Strip.PreferredSize.Height, 0)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Docking

    Public Enum DockingStyle
        Left
        Bottom
        Fill
    End Enum

    Public Class DockingOptions
        Public Property ShowCloseButton As Boolean = True
        Public Property ShowMaximizeButton As Boolean = True
    End Class

    Public Class DockManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property DockingOptions As New DockingOptions
        Public ReadOnly Property RootPanels As New List(Of DockPanel)
        Public ReadOnly Property TopZIndexControls As New List(Of String)
        Public Property Form As Control
        Public Property MenuManager As BarManager

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' This does nothing in this stub. RootPanels and DockingOptions are ignored, and each
        ''' DockPanel places itself through WinForms docking.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class DockPanelOptions
        Public Property AllowDockFill As Boolean = True
        Public Property ShowCloseButton As Boolean = True
        Public Property ShowMaximizeButton As Boolean = True
        Public Property ShowMinimizeButton As Boolean = True
    End Class

    ''' <summary>A captioned panel docked to a side of the form. A panel holding other panels shows no caption and
    ''' places its Fill children side by side, sharing its width in the proportion of their widths.</summary>
    Public Class DockPanel
        Inherits Panel
        Private Const CaptionHeight As Integer = 24
        Private _dock As DockingStyle

        Public Sub New()
            Padding = New Padding(2, CaptionHeight, 2, 2)
            ResizeRedraw = True
        End Sub

        Public ReadOnly Property ImageOptions As New ImageOptions
        ''' <summary>
        ''' Options are ignored in this stub. No close, maximize or minimize buttons are drawn, and
        ''' panels cannot be dragged, floated or hidden, unlike DevExpress dock panels.
        ''' </summary>
        Public ReadOnly Property Options As New DockPanelOptions
        Public Property FloatVertical As Boolean
        Public Property ID As Guid
        Public Property OriginalSize As Size
        Public Property TabsScroll As Boolean

        Public Shadows Property Dock As DockingStyle
            Get
                Return _dock
            End Get
            Set(value As DockingStyle)
                _dock = value
                ApplyDock()
            End Set
        End Property

        Private ReadOnly Property Children As List(Of DockPanel)
            Get
                Return Controls.OfType(Of DockPanel)().OrderBy(Function(p) p.Left).ToList()
            End Get
        End Property

        Private Sub ApplyDock()
            Select Case _dock
                Case DockingStyle.Left : MyBase.Dock = DockStyle.Left
                Case DockingStyle.Bottom : MyBase.Dock = DockStyle.Bottom
                Case Else : MyBase.Dock = If(TypeOf Parent Is DockPanel, DockStyle.None, DockStyle.Fill)
            End Select
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            ApplyDock()
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim panels = Children
            Dim total = panels.Sum(Function(p) p.Width)
            Dim x = 0
            For i = 0 To panels.Count - 1
                Dim w = If(i = panels.Count - 1 OrElse total = 0, ClientSize.Width - x, panels(i).Width * ClientSize.Width \ total)
                panels(i).SetBounds(x, 0, w, ClientSize.Height)
                x += w
            Next
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Children.Count > 0 Then Return
            Dim bar As New Rectangle(0, 0, Width, CaptionHeight - 2)
            e.Graphics.FillRectangle(SystemBrushes.ControlLight, bar)
            Dim x = 4
            If ImageOptions.Image IsNot Nothing Then
                e.Graphics.DrawImage(ImageOptions.Image, x, (bar.Height - 16) \ 2, 16, 16)
                x += 20
            End If
            TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(x, 0, Width - x, bar.Height), SystemColors.ControlText,
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        End Sub
    End Class

    ''' <summary>The client area of a DockPanel (fills it below the caption).</summary>
    Public Class ControlContainer
        Inherits Panel

        Public Sub New()
            MyBase.Dock = DockStyle.Fill
        End Sub
    End Class

End Namespace
