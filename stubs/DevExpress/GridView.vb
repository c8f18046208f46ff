' Stand-in for DevExpress WinForms (not DevExpress code): DevExpress.XtraGrid.Views.Grid, the row/column grid view
' drawn by a DataGridView in virtual mode (each cell is asked from the view when it is painted).
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum DrawFocusRectStyle
        CellFocus
        RowFocus
        RowFullFocus
    End Enum

    ''' <summary>Colours a handler sets on Appearance are applied to that cell.</summary>
    Public Class RowCellStyleEventArgs
        Inherits EventArgs

        Friend Sub New(rowHandle As Integer, column As GridColumn, cellValue As Object)
            Me.RowHandle = rowHandle : Me.Column = column : Me.CellValue = cellValue
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    Public Class GridOptionsView
        Inherits OptionsBase
        Private _headers As Boolean = True, _autoHeight As Boolean, _indicator As Boolean = True, _autoWidth As Boolean = True

        Public Property ShowColumnHeaders As Boolean
            Get
                Return _headers
            End Get
            Set(value As Boolean)
                SetField(_headers, value)
            End Set
        End Property

        Public Property RowAutoHeight As Boolean
            Get
                Return _autoHeight
            End Get
            Set(value As Boolean)
                SetField(_autoHeight, value)
            End Set
        End Property

        ''' <summary>The row header; shown with row numbers.</summary>
        Public Property ShowIndicator As Boolean
            Get
                Return _indicator
            End Get
            Set(value As Boolean)
                SetField(_indicator, value)
            End Set
        End Property

        ''' <summary>Columns fit the grid's width, in proportion to their widths.</summary>
        Public Property ColumnAutoWidth As Boolean
            Get
                Return _autoWidth
            End Get
            Set(value As Boolean)
                SetField(_autoWidth, value)
            End Set
        End Property

        ''' <summary>
        ''' ShowGroupPanel, ShowAutoFilterRow and ShowFooter are only stored in this stub, and no
        ''' group panel, filter row or footer is ever drawn. In DevExpress, true draws these areas,
        ''' and the group panel is shown by default.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowAutoFilterRow As Boolean
        Public Property ShowFooter As Boolean
        Public Property ColumnHeaderAutoHeight As DefaultBoolean
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property ShowPreviewRowLines As DefaultBoolean
        Public Property ShowVerticalLines As DefaultBoolean
    End Class

    Public Class GridOptionsBehavior
        Inherits OptionsBase
        Private _editable As Boolean = True

        Public Property Editable As Boolean
            Get
                Return _editable
            End Get
            Set(value As Boolean)
                SetField(_editable, value)
            End Set
        End Property
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowFilter As Boolean = True
        Public Property AllowSort As Boolean = True
    End Class

    Public Class GridOptionsDetail
        Public Property EnableDetailToolTip As Boolean
    End Class

    Public Class GridOptionsMenu
        Public Property EnableColumnMenu As Boolean = True
    End Class

    Public Class GridOptionsSelection
        Public Property EnableAppearanceFocusedCell As Boolean = True
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property HeaderPanel As New AppearanceObject
    End Class

    ''' <summary>Rows and columns. Editing writes back through SetRowCellValue; a plain ButtonEdit column shows a button
    ''' that (like its Delete shortcut) raises the item's ButtonClick for the focused row.</summary>
    Public Class GridView
        Inherits ColumnView
        Private ReadOnly _grid As GridSurface
        Private _syncing As Boolean, _indicatorWidth As Integer = -1

        Public Sub New()
            _grid = New GridSurface()
            AddHandler OptionsView.Changed, AddressOf OptionsChanged
            AddHandler OptionsBehavior.Changed, AddressOf OptionsChanged
            AddHandler _grid.CellValueNeeded, AddressOf CellValueNeeded
            AddHandler _grid.CellValuePushed, AddressOf CellValuePushed
            AddHandler _grid.CellFormatting, AddressOf CellFormatting
            AddHandler _grid.CellPainting, AddressOf CellPainting
            AddHandler _grid.CellContentClick, AddressOf CellContentClick
            AddHandler _grid.CurrentCellChanged, AddressOf CurrentCellChanged
            AddHandler _grid.ColumnHeaderMouseClick, AddressOf HeaderClick
            AddHandler _grid.ColumnWidthChanged, AddressOf ColumnWidthChanged
            AddHandler _grid.KeyDown, AddressOf GridKeyDown
            ' Mono's DataGridView goes on using itself after it raises DoubleClick: a handler may close the form only after that.
            AddHandler _grid.DoubleClick, Sub(s, e) _grid.BeginInvoke(New MethodInvoker(Sub() GridControl?.ForwardDoubleClick()))
        End Sub

        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsDetail As New GridOptionsDetail
        Public ReadOnly Property OptionsMenu As New GridOptionsMenu
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public Property BorderStyle As BorderStyles
        ''' <summary>
        ''' In this stub ColumnPanelRowHeight, RowHeight and FocusRectStyle are kept but never given
        ''' to the DataGridView, so rows and headers keep the DataGridView's sizes. DevExpress sizes
        ''' rows and the header panel from a positive value.
        ''' </summary>
        Public Property ColumnPanelRowHeight As Integer = -1
        Public Property CustomizationFormBounds As Rectangle
        Public Property FocusRectStyle As DrawFocusRectStyle
        Public Property LevelIndent As Integer
        Public Property PaintStyleName As String
        Public Property PreviewIndent As Integer
        Public Property RowHeight As Integer = -1

        ''' <summary>Width of the row header (-1 = default).</summary>
        Public Property IndicatorWidth As Integer
            Get
                Return _indicatorWidth
            End Get
            Set(value As Integer)
                _indicatorWidth = value
                ApplyOptions()
            End Set
        End Property

        ''' <summary>The column of the current cell, or Nothing.</summary>
        Public ReadOnly Property FocusedColumn As GridColumn
            Get
                Return If(_grid.CurrentCell Is Nothing, Nothing, ColumnAt(_grid.CurrentCell.ColumnIndex))
            End Get
        End Property

        Public Event RowCellStyle(sender As Object, e As RowCellStyleEventArgs)
        Public Event CustomDrawCell(sender As Object, e As RowCellCustomDrawEventArgs)

        Friend Overrides ReadOnly Property Surface As Control
            Get
                Return _grid
            End Get
        End Property

        ''' <summary>Writes each column's Name, FieldName, Width, VisibleIndex, Visible and SortOrder as XML.</summary>
        Public Sub SaveLayoutToXml(path As String)
            ' Only the columns are written here. DevExpress's layout XML also holds the view's
            ' options and other view settings, and RestoreLayoutFromXml in this stub reads back
            ' only these column attributes.
            Call New XElement("GridLayout", Columns.Select(Function(c) New XElement("Column",
                New XAttribute("Name", c.Name), New XAttribute("FieldName", c.FieldName), New XAttribute("Width", c.Width), New XAttribute("VisibleIndex", c.VisibleIndex),
                New XAttribute("Visible", c.Visible), New XAttribute("SortOrder", c.SortOrder)))).Save(path)
        End Sub

        Public Sub RestoreLayoutFromXml(path As String)
            ' Read as a file: XElement.Load takes the text as a URI, which turns a "\" in the name into "/".
            For Each x In XElement.Parse(IO.File.ReadAllText(path)).Elements("Column")
                ' By name: two columns may show the same field.
                Dim c = If(x.@Name <> "", Columns.Cast(Of GridColumn).FirstOrDefault(Function(k) k.Name = x.@Name), Columns(x.@FieldName))
                If c Is Nothing Then Continue For
                c.Width = CInt(x.@Width)
                c.VisibleIndex = If(CBool(x.@Visible), CInt(x.@VisibleIndex), -1)
                c.SetSort(CType([Enum].Parse(GetType(ColumnSortOrder), x.@SortOrder), ColumnSortOrder))
            Next
            SortChanged()
            LayoutChanged()
        End Sub

        Private Function ColumnAt(index As Integer) As GridColumn
            Return DirectCast(_grid.Columns(index).Tag, GridColumn)
        End Function

        ''' <summary>A ButtonEdit item itself (not a lookup/date/... item derived from it).</summary>
        Private Shared Function ButtonItem(c As GridColumn) As RepositoryItemButtonEdit
            Return If(c.ColumnEdit IsNot Nothing AndAlso c.ColumnEdit.GetType() Is GetType(RepositoryItemButtonEdit), DirectCast(c.ColumnEdit, RepositoryItemButtonEdit), Nothing)
        End Function

        Private Sub Syncing(action As Action)
            Dim was = _syncing
            _syncing = True
            Try
                action()
            Finally
                _syncing = was
            End Try
        End Sub

        Private Sub OptionsChanged(sender As Object, e As EventArgs)
            LayoutChanged()
        End Sub

        Private Sub ApplyOptions()
            _grid.ColumnHeadersVisible = OptionsView.ShowColumnHeaders
            _grid.RowHeadersVisible = OptionsView.ShowIndicator
            If _indicatorWidth > 0 Then _grid.RowHeadersWidth = _indicatorWidth
            _grid.AutoSizeRowsMode = If(OptionsView.RowAutoHeight, DataGridViewAutoSizeRowsMode.AllCells, DataGridViewAutoSizeRowsMode.None)
            _grid.AutoSizeColumnsMode = If(OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
        End Sub

        ''' <summary>Rebuilds the grid's columns from the visible GridColumns, then the rows.</summary>
        Protected Friend Overrides Sub OnLayoutChanged()
            Syncing(Sub()
                        _grid.Columns.Clear()
                        _grid.ReadOnly = Not OptionsBehavior.Editable
                        For Each c In ShownColumns()
                            _grid.Columns.Add(MakeColumn(c))
                        Next
                        ApplyOptions()
                        OnRowsChanged()
                    End Sub)
        End Sub

        Private Function MakeColumn(c As GridColumn) As DataGridViewColumn
            Dim edit = c.ColumnEdit
            Dim col As DataGridViewColumn
            If TypeOf edit Is RepositoryItemCheckEdit Then
                col = New DataGridViewCheckBoxColumn
            ElseIf ButtonItem(c) IsNot Nothing Then
                ' In this stub a plain ButtonEdit column draws every cell as one button captioned
                ' X and shows no cell text. A click always raises ButtonClick for button 0. In
                ' DevExpress the cell is a text editor that shows the item's own buttons, and each
                ' button raises ButtonClick for itself.
                col = New DataGridViewButtonColumn With {.Text = "X", .UseColumnTextForButtonValue = True}
            Else
                col = New DataGridViewTextBoxColumn
            End If
            col.Name = c.FieldName : col.HeaderText = c.Caption : col.Width = Math.Max(c.Width, 5) : col.FillWeight = col.Width : col.Tag = c
            col.SortMode = DataGridViewColumnSortMode.Programmatic
            ' Here a column whose editor is not a check, plain text or memo item is always
            ' read-only, so cells with lookup, date, combo or button editors cannot be edited in
            ' place. DevExpress edits such cells with their own editors.
            col.ReadOnly = Not c.OptionsColumn.AllowEdit OrElse (edit IsNot Nothing AndAlso (edit.ReadOnly OrElse Not (
                TypeOf edit Is RepositoryItemCheckEdit OrElse edit.GetType() Is GetType(RepositoryItemTextEdit) OrElse TypeOf edit Is RepositoryItemMemoEdit)))
            Dim look = c.AppearanceCell
            With col.DefaultCellStyle
                If look.Options.UseForeColor Then .ForeColor = look.ForeColor
                If look.Options.UseBackColor Then .BackColor = look.BackColor
                If look.Options.UseFont Then .Font = look.Font
                If look.Options.UseTextOptions Then .Alignment = CType(look.TextOptions.ToContentAlignment(VertAlignment.Center), DataGridViewContentAlignment)
                If TypeOf edit Is RepositoryItemMemoEdit OrElse OptionsView.RowAutoHeight Then .WrapMode = DataGridViewTriState.True
            End With
            Return col
        End Function

        ''' <summary>Matches the grid's row count, sort glyphs and current row to the view.</summary>
        Protected Friend Overrides Sub OnRowsChanged()
            Syncing(Sub()
                        Dim n = If(_grid.ColumnCount = 0, 0, DataRowCount)
                        If _grid.RowCount <> n Then _grid.RowCount = n
                        For Each dc As DataGridViewColumn In _grid.Columns
                            Dim sort = DirectCast(dc.Tag, GridColumn).SortOrder
                            dc.HeaderCell.SortGlyphDirection = If(sort = ColumnSortOrder.Ascending, SortOrder.Ascending,
                                If(sort = ColumnSortOrder.Descending, SortOrder.Descending, SortOrder.None))
                        Next
                        If OptionsView.RowAutoHeight AndAlso n > 0 Then _grid.AutoResizeRows()
                        _grid.Invalidate()
                        OnFocusMoved()
                    End Sub)
        End Sub

        Protected Friend Overrides Sub OnFocusMoved()
            Dim h = FocusedHandle
            If h < 0 OrElse h >= _grid.RowCount OrElse _grid.ColumnCount = 0 OrElse _grid.CurrentCell?.RowIndex = h Then Return
            Syncing(Sub() _grid.CurrentCell = _grid(If(_grid.CurrentCell?.ColumnIndex, 0), h))
        End Sub

        Private Sub CurrentCellChanged(sender As Object, e As EventArgs)
            If Not _syncing AndAlso _grid.CurrentCell IsNot Nothing Then FocusedRowHandle = _grid.CurrentCell.RowIndex
        End Sub

        Private Sub CellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs)
            Dim c = ColumnAt(e.ColumnIndex)
            If TypeOf c.ColumnEdit Is RepositoryItemCheckEdit Then
                Dim v = GetRowCellValue(e.RowIndex, c.FieldName)
                Try
                    e.Value = Not RepositoryItem.IsNull(v) AndAlso CBool(v)
                Catch ex As InvalidCastException
                    e.Value = False
                End Try
            ElseIf ButtonItem(c) Is Nothing Then
                e.Value = GetCellText(e.RowIndex, c)
            End If
        End Sub

        Private Sub CellValuePushed(sender As Object, e As DataGridViewCellValueEventArgs)
            Try
                SetRowCellValue(e.RowIndex, ColumnAt(e.ColumnIndex).FieldName, e.Value)
            Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is FormatException
                ' Text that does not fit the field's type is not stored.
            End Try
        End Sub

        Private Sub CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If RowCellStyleEvent Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim c = ColumnAt(e.ColumnIndex)
            Dim a As New RowCellStyleEventArgs(e.RowIndex, c, GetRowCellValue(e.RowIndex, c.FieldName))
            RaiseEvent RowCellStyle(Me, a)
            ' This stub copies only the handler's BackColor and ForeColor to the cell. In
            ' DevExpress, other Appearance settings made in RowCellStyle, such as the font, are
            ' applied too.
            If Not a.Appearance.BackColor.IsEmpty Then e.CellStyle.BackColor = a.Appearance.BackColor
            If Not a.Appearance.ForeColor.IsEmpty Then e.CellStyle.ForeColor = a.Appearance.ForeColor
        End Sub

        ''' <summary>Row numbers in the row header; cell images of image-combo columns; CustomDrawCell.</summary>
        Private Sub CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex < 0 Then Return
            ' This stub paints the 1-based row number in every row header, so row 0 shows "1".
            ' DevExpress's row indicator draws no numbers unless a CustomDrawRowIndicator handler
            ' paints them.
            If e.ColumnIndex < 0 Then
                e.PaintBackground(e.ClipBounds, False)
                TextRenderer.DrawText(e.Graphics, CStr(e.RowIndex + 1), e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                e.Handled = True
                Return
            End If
            Dim c = ColumnAt(e.ColumnIndex)
            Dim value = GetRowCellValue(e.RowIndex, c.FieldName)
            Dim image = c.ColumnEdit?.GetDisplayImage(value)
            If image Is Nothing AndAlso CustomDrawCellEvent Is Nothing Then Return
            Dim paint As Action = Sub() PaintCell(e, image)
            If CustomDrawCellEvent IsNot Nothing Then
                Dim a As New RowCellCustomDrawEventArgs(e.RowIndex, c, value, e.CellBounds, New GraphicsCache(e.Graphics), paint)
                RaiseEvent CustomDrawCell(Me, a)
                a.DefaultDraw()
            Else
                paint()
            End If
            e.Handled = True
        End Sub

        Private Shared Sub PaintCell(e As DataGridViewCellPaintingEventArgs, image As Image)
            If image Is Nothing Then
                e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                Return
            End If
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All And Not DataGridViewPaintParts.ContentForeground)
            Dim b = e.CellBounds, side = Math.Min(16, b.Height - 2)
            e.Graphics.DrawImage(image, b.X + 2, b.Y + (b.Height - side) \ 2, side, side)
            Dim selected = (e.State And DataGridViewElementStates.Selected) <> 0
            TextRenderer.DrawText(e.Graphics, CStr(e.FormattedValue), e.CellStyle.Font, New Rectangle(b.X + side + 4, b.Y, b.Width - side - 4, b.Height),
                                  If(selected, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor),
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        End Sub

        Private Sub CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim item = ButtonItem(ColumnAt(e.ColumnIndex))
            If item Is Nothing Then Return
            FocusedRowHandle = e.RowIndex
            item.PerformButtonClick(0)
        End Sub

        Private Sub GridKeyDown(sender As Object, e As KeyEventArgs)
            Dim item = If(_grid.CurrentCell Is Nothing, Nothing, ButtonItem(ColumnAt(_grid.CurrentCell.ColumnIndex)))
            Dim index = If(item Is Nothing, -1, item.ShortcutButton(e.KeyData))
            If index >= 0 Then
                item.PerformButtonClick(index)
                e.Handled = True
            End If
            GridControl?.ForwardKeyDown(e)
        End Sub

        ''' <summary>A header click sorts by that column alone, flipping the direction on repeated clicks.</summary>
        Private Sub HeaderClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            ' In this stub every left click sorts by this one column and clears the sort of all
            ' others, with any Shift or Ctrl key ignored. In DevExpress, Shift+click adds the
            ' column to the current sort and Ctrl+click removes its sort.
            If Not OptionsCustomization.AllowSort OrElse e.Button <> MouseButtons.Left Then Return
            Dim c = ColumnAt(e.ColumnIndex)
            Dim order = If(c.SortOrder = ColumnSortOrder.Ascending, ColumnSortOrder.Descending, ColumnSortOrder.Ascending)
            For Each other In Columns
                other.SetSort(ColumnSortOrder.None)
            Next
            c.SortOrder = order
        End Sub

        Private Sub ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs)
            ' Fitted columns keep their own widths as the proportions they are fitted in.
            If Not _syncing AndAlso Not OptionsView.ColumnAutoWidth Then DirectCast(e.Column.Tag, GridColumn).Width = e.Column.Width
        End Sub
    End Class

    ''' <summary>The DataGridView of a GridView: Enter is passed on as a key press and does not move to the next row.</summary>
    Friend Class GridSurface
        Inherits DataGridView

        Friend Sub New()
            VirtualMode = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            MultiSelect = False
            BackgroundColor = SystemColors.Window
            BorderStyle = BorderStyle.None
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
        End Sub

        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            If (keyData And Keys.KeyCode) <> Keys.Enter Then Return MyBase.ProcessDialogKey(keyData)
            If IsCurrentCellInEditMode Then EndEdit()
            OnKeyDown(New KeyEventArgs(keyData))
            Return True
        End Function

        Protected Overrides Function ProcessDataGridViewKey(e As KeyEventArgs) As Boolean
            Return e.KeyCode = Keys.Enter OrElse MyBase.ProcessDataGridViewKey(e)
        End Function
    End Class

End Namespace
