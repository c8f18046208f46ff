' Stand-in for DevExpress WinForms (not DevExpress code): DevExpress.XtraGrid.Views.Tile and .Items, views that show
' each row as a card (a bordered label) in a scrolling flow; clicking a card focuses its row.
Imports System.Net
Imports System.Text.RegularExpressions
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.TableLayout
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Views.Base

    ''' <summary>The surface of the card views: a scrolling flow of cards (one per row handle) and captions.</summary>
    Friend Class CardFlow
        Inherits FlowLayoutPanel
        Private ReadOnly _view As ColumnView

        Friend Sub New(view As ColumnView, direction As FlowDirection)
            _view = view
            FlowDirection = direction : WrapContents = False : AutoScroll = True : BackColor = SystemColors.Window
        End Sub

        ''' <summary>Removes all cards and captions.</summary>
        Friend Sub Clear()
            While Controls.Count > 0
                Controls(0).Dispose()
            End While
        End Sub

        ''' <summary>Adds the card of row <paramref name="handle"/> to <paramref name="parent"/>; an empty size fits the text.</summary>
        Friend Sub AddCard(parent As Control, handle As Integer, text As String, size As Size)
            Dim card As New Label With {.Text = text, .Tag = handle, .BorderStyle = BorderStyle.FixedSingle,
                .Padding = New Padding(6), .Margin = New Padding(4), .BackColor = SystemColors.Control, .UseMnemonic = False}
            ' Added first, so a fitted card is measured in the font it takes from its parent.
            parent.Controls.Add(card)
            If size.IsEmpty Then
                card.AutoSize = True
                FitWidth(card)
            Else
                card.Size = size
            End If
            AddHandler card.Click, Sub() _view.FocusedRowHandle = handle
            AddHandler card.DoubleClick, Sub()
                                             _view.FocusedRowHandle = handle
                                             _view.GridControl?.ForwardDoubleClick()
                                         End Sub
        End Sub

        ''' <summary>Marks the card of the focused row.</summary>
        Friend Sub ShowFocus(handle As Integer)
            For Each card In Cards(Me)
                card.BackColor = If(CInt(card.Tag) = handle, SystemColors.GradientInactiveCaption, SystemColors.Control)
            Next
        End Sub

        Private Shared Iterator Function Cards(parent As Control) As IEnumerable(Of Label)
            For Each c As Control In parent.Controls
                If TypeOf c.Tag Is Integer Then Yield DirectCast(c, Label)
                For Each inner In Cards(c)
                    Yield inner
                Next
            Next
        End Function

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            For Each card In Cards(Me).Where(Function(l) l.AutoSize)
                FitWidth(card)
            Next
        End Sub

        ''' <summary>A fitted card spans the flow's width and grows downwards.</summary>
        Private Sub FitWidth(card As Label)
            Dim w = Math.Max(120, ClientSize.Width - 30)
            ' The height is measured too: Mono's auto-sized Label keeps to one line.
            Dim h = TextRenderer.MeasureText(card.Text, card.Font, New Size(w - card.Padding.Horizontal, 0), TextFormatFlags.WordBreak).Height
            card.MinimumSize = New Size(w, h + card.Padding.Vertical + 2)
            card.MaximumSize = New Size(w, 0)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Tile

    Public Enum TileViewLayoutMode
        [Default]
        List
    End Enum

    Public Class TileViewColumnSet
        Inherits OptionsBase
        Private _group As GridColumn

        ''' <summary>
        ''' CheckedColumn is never read in this stub, while DevExpress takes each tile's checked
        ''' state from this column's values.
        ''' </summary>
        Public Property CheckedColumn As GridColumn

        ''' <summary>The column whose values make the lanes.</summary>
        Public Property GroupColumn As GridColumn
            Get
                Return _group
            End Get
            Set(value As GridColumn)
                SetField(_group, value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Only ItemSize is read in this stub; in DevExpress the other tile options, such as RowCount,
    ''' LayoutMode, the indents, padding and StretchItems, also shape how the tiles are arranged.
    ''' </summary>
    Public Class TileViewOptionsTiles
        Public Property IndentBetweenGroups As Integer
        Public Property IndentBetweenItems As Integer
        Public Property ItemPadding As Padding
        Public Property ItemSize As Size
        Public Property LayoutMode As TileViewLayoutMode
        Public Property Padding As Padding
        Public Property RowCount As Integer
        Public Property ScrollMode As TileControlScrollMode
        Public Property StretchItems As Boolean
        Public Property VerticalContentAlignment As VertAlignment
    End Class

    ''' <summary>
    ''' Nothing in this stub reads these options, so no find panel is shown, whereas DevExpress
    ''' shows one when AlwaysVisible is set.
    ''' </summary>
    Public Class TileViewOptionsFind
        Public Property AlwaysVisible As Boolean
        Public Property Condition As FilterCondition
        Public Property FindMode As FindMode
    End Class

    Public Class TileViewAppearances
        ''' <summary>
        ''' EmptySpace is never applied in this stub, while DevExpress paints the view's background
        ''' with it.
        ''' </summary>
        Public ReadOnly Property EmptySpace As New AppearanceObject
        Public ReadOnly Property Group As New AppearanceObject
    End Class

    Public Class TileViewItemElementAppearances
        Public ReadOnly Property Normal As New AppearanceObject
    End Class

    Public Class TileViewItemElementImageOptions
        Public Property ImageAlignment As TileItemContentAlignment
        Public Property ImageScaleMode As TileItemImageScaleMode
    End Class

    ''' <summary>One line of the tile template: the value of Column.</summary>
    Public Class TileViewItemElement
        Public ReadOnly Property Appearance As New TileViewItemElementAppearances
        Public ReadOnly Property ImageOptions As New TileViewItemElementImageOptions
        Public Property Column As GridColumn
        Public Property RowIndex As Integer
        Public Property StretchHorizontal As Boolean
        Public Property StretchVertical As Boolean
        Public Property Text As String
        Public Property TextAlignment As TileItemContentAlignment
        Public Property TextLocation As Point
    End Class

    ''' <summary>Rows as tiles in lanes, one lane per value of ColumnSet.GroupColumn (in row order); a tile lists the
    ''' template's column texts by RowIndex (the visible columns when there is no template).</summary>
    Public Class TileView
        Inherits ColumnView
        Private ReadOnly _flow As CardFlow

        Public Sub New()
            _flow = New CardFlow(Me, FlowDirection.LeftToRight)
            AddHandler ColumnSet.Changed, Sub(s, e) LayoutChanged()
        End Sub

        Public ReadOnly Property Appearance As New TileViewAppearances
        Public ReadOnly Property ColumnSet As New TileViewColumnSet
        Public ReadOnly Property OptionsFind As New TileViewOptionsFind
        Public ReadOnly Property OptionsTiles As New TileViewOptionsTiles
        Public ReadOnly Property TileColumns As New List(Of TableColumnDefinition)
        Public ReadOnly Property TileRows As New List(Of TableRowDefinition)
        Public ReadOnly Property TileTemplate As New List(Of TileViewItemElement)

        Friend Overrides ReadOnly Property Surface As Control
            Get
                Return _flow
            End Get
        End Property

        ''' <summary>The stand-in has no filter editor.</summary>
        Public Sub ShowFilterEditor(column As GridColumn)
        End Sub

        Protected Friend Overrides Sub OnLayoutChanged()
            OnRowsChanged()
        End Sub

        Protected Friend Overrides Sub OnRowsChanged()
            _flow.SuspendLayout()
            _flow.Clear()
            Dim lanes As New Dictionary(Of String, Control)
            Dim group = ColumnSet.GroupColumn
            Dim lines = If(TileTemplate.Count > 0, TileTemplate.OrderBy(Function(t) t.RowIndex).Select(Function(t) t.Column).Where(Function(c) c IsNot Nothing).ToList(), ShownColumns())
            For h = 0 To DataRowCount - 1
                Dim key = If(group Is Nothing, "", GetCellText(h, group))
                Dim lane As Control = Nothing
                If Not lanes.TryGetValue(key, lane) Then
                    lane = New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .WrapContents = False, .AutoSize = True}
                    Dim caption As New Label With {.Text = key, .AutoSize = True, .UseMnemonic = False}
                    Appearance.Group.ApplyTo(caption)
                    lane.Controls.Add(caption)
                    lanes(key) = lane
                    _flow.Controls.Add(lane)
                End If
                Dim row = h
                _flow.AddCard(lane, h, String.Join(vbCrLf, lines.Select(Function(c) GetCellText(row, c))), OptionsTiles.ItemSize)
            Next
            _flow.ResumeLayout()
            OnFocusMoved()
        End Sub

        Protected Friend Overrides Sub OnFocusMoved()
            _flow.ShowFocus(FocusedHandle)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Items

    Public Class HtmlTemplate
        Public Property Template As String = ""
        ''' <summary>
        ''' Styles is never read in this stub, unlike DevExpress, which applies these CSS rules to
        ''' the rendered template.
        ''' </summary>
        Public Property Styles As String = ""
    End Class

    ''' <summary>Rows as a list of cards: HtmlTemplate.Template with each ${FIELD} replaced by the row's text, shown as
    ''' plain text (tags dropped, block ends as line breaks).</summary>
    Public Class ItemsView
        Inherits ColumnView
        Private ReadOnly _flow As CardFlow

        Public Sub New()
            _flow = New CardFlow(Me, FlowDirection.TopDown)
        End Sub

        Public ReadOnly Property HtmlTemplate As New HtmlTemplate

        Friend Overrides ReadOnly Property Surface As Control
            Get
                Return _flow
            End Get
        End Property

        Protected Friend Overrides Sub OnLayoutChanged()
            OnRowsChanged()
        End Sub

        Protected Friend Overrides Sub OnRowsChanged()
            _flow.SuspendLayout()
            _flow.Clear()
            For h = 0 To DataRowCount - 1
                _flow.AddCard(_flow, h, ItemText(h), Size.Empty)
            Next
            _flow.ResumeLayout()
            OnFocusMoved()
        End Sub

        Protected Friend Overrides Sub OnFocusMoved()
            _flow.ShowFocus(FocusedHandle)
        End Sub

        Private Function ItemText(h As Integer) As String
            If String.IsNullOrWhiteSpace(HtmlTemplate.Template) Then Return String.Join(vbCrLf, ShownColumns().Select(Function(c) GetCellText(h, c)))
            Dim text = Regex.Replace(HtmlTemplate.Template, "\$\{([^}]+)\}", Function(m) GetCellText(h, m.Groups(1).Value.Trim()))
            text = Regex.Replace(text, "<br\s*/?>|</(div|p|li|tr|h\d)>", vbLf, RegexOptions.IgnoreCase)
            text = WebUtility.HtmlDecode(Regex.Replace(text, "<[^>]*>", ""))
            Return String.Join(vbCrLf, text.Split(ChrW(10)).Select(Function(l) l.Trim()).Where(Function(l) l <> ""))
        End Function
    End Class

End Namespace
