' Stand-in for DevExpress WinForms (not DevExpress code): DevExpress.XtraGrid (GridControl, summaries), its Columns
' namespace, the data logic shared by all views (Views.Base) and DevExpress.Data (+ .Filtering, .Mask), on plain WinForms.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.Data

    ''' <summary>
    ''' Imitates part of the DevExpress grid library on plain WinForms. A GridControl hosts its
    ''' view's surface and forwards that surface's double-clicks and keys as its own events.
    ''' ColumnView reads the rows of the control's DataSource, keeps them in sort order and tracks
    ''' the focused row and cell values. It marks itself for a re-read when the bound list changes
    ''' and raises the view events. Several types here only hold data or have empty bodies where the
    ''' library acts.
    ''' </summary>
    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    ''' <summary>
    ''' Only Sum and Count exist in this stub, while the DevExpress SummaryItemType also has Min,
    ''' Max, Average, Custom and None.
    ''' </summary>
    Public Enum SummaryItemType
        Sum
        Count
    End Enum

    ''' <summary>
    ''' Carries no data in this stub, unlike DevExpress, whose arguments give the deleted row and
    ''' its row handle.
    ''' </summary>
    Public Class RowDeletedEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub RowDeletedEventHandler(sender As Object, e As RowDeletedEventArgs)

End Namespace

Namespace DevExpress.Data.Filtering

    ''' <summary>
    ''' Only two conditions exist in this stub, while the DevExpress FilterCondition also has others
    ''' such as Contains, Equals and StartsWith.
    ''' </summary>
    Public Enum FilterCondition
        [Default]
        [Like]
    End Enum

End Namespace

Namespace DevExpress.Data.Mask

    Public Class DateTimeMaskManager
    End Class

    Public Class NumericMaskManager
    End Class

    Public Class SimpleMaskManager
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    Public Enum TileControlScrollMode
        [Default]
        ItemByItem
    End Enum

    Public Enum TileItemContentAlignment
        [Default]
        TopLeft
        MiddleLeft
        MiddleCenter
    End Enum

    Public Enum TileItemImageScaleMode
        [Default]
        StretchVertical
    End Enum

End Namespace

Namespace DevExpress.XtraGrid

    ''' <summary>Shows its MainView (the view's own surface fills the control) over DataSource; the surface's
    ''' double-clicks and keys come out as this control's DoubleClick and KeyDown.</summary>
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize
        Private _source As Object, _view As BaseView

        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public Property MenuManager As Object

        ''' <summary>A DataTable, DataView or list; anything else (Nothing, "") shows no rows. Every assignment rebinds.</summary>
        Public Property DataSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value
                _view?.Bind()
            End Set
        End Property

        Public Property MainView As BaseView
            Get
                Return _view
            End Get
            Set(value As BaseView)
                If value Is _view Then Return
                If _view IsNot Nothing Then Controls.Remove(_view.Surface)
                _view = value
                If value Is Nothing Then Return
                value.GridControl = Me
                value.Surface.Dock = DockStyle.Fill
                Controls.Add(value.Surface)
                value.Bind()
            End Set
        End Property

        Friend Sub ForwardDoubleClick()
            OnDoubleClick(EventArgs.Empty)
        End Sub

        Friend Sub ForwardKeyDown(e As KeyEventArgs)
            OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            TryCast(_view, ColumnView)?.ShowRows()
        End Sub

        ''' <summary>
        ''' BeginInit and EndInit do nothing in this stub, unlike DevExpress, which defers the
        ''' control's initialization until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' Summary items only hold their settings in this stub: nothing computes or shows a footer
    ''' total, unlike DevExpress, which does.
    ''' </summary>
    Public Class GridSummaryItem
        Public Property SummaryType As SummaryItemType
        Public Property FieldName As String
        Public Property DisplayFormat As String
    End Class

    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem

        Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String)
            Me.SummaryType = summaryType : Me.FieldName = fieldName : Me.DisplayFormat = displayFormat
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property ShowInCustomizationForm As Boolean = True
    End Class

    ''' <summary>One field of the view's rows: caption, place (VisibleIndex -1 = hidden), width, format, cell editor
    ''' and sort. ToString gives the Caption (columns are listed in combo boxes by it).</summary>
    Public Class GridColumn
        Private Shared _sortCounter As Integer
        Private _visibleIndex As Integer = -1, _sort As ColumnSortOrder, _edit As RepositoryItem

        Public Property Name As String
        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property Width As Integer = 75
        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                _visibleIndex = Math.Max(value, -1)
            End Set
        End Property
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property GroupFormat As New FormatInfo
        Public ReadOnly Property ImageOptions As New ImageOptions
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property Summary As New List(Of GridSummaryItem)
        Friend Property View As ColumnView
        ''' <summary>When the sort was set; earlier sorts come first.</summary>
        Friend Property SortIndex As Integer

        Public Property Visible As Boolean
            Get
                Return _visibleIndex >= 0
            End Get
            Set(value As Boolean)
                If value <> Visible Then _visibleIndex = If(value, 1000, -1)
            End Set
        End Property

        Public Property ColumnEdit As RepositoryItem
            Get
                Return _edit
            End Get
            Set(value As RepositoryItem)
                If _edit IsNot Nothing Then RemoveHandler _edit.Changed, AddressOf EditChanged
                _edit = value
                If _edit IsNot Nothing Then AddHandler _edit.Changed, AddressOf EditChanged
                View?.LayoutChanged()
            End Set
        End Property

        Public Property SortOrder As ColumnSortOrder
            Get
                Return _sort
            End Get
            Set(value As ColumnSortOrder)
                SetSort(value)
                View?.SortChanged()
            End Set
        End Property

        ''' <summary>Sets the sort without re-sorting the view (the caller does that once).</summary>
        Friend Sub SetSort(value As ColumnSortOrder)
            _sort = value
            _sortCounter += 1
            SortIndex = _sortCounter
        End Sub

        Private Sub EditChanged(sender As Object, e As EventArgs)
            View?.Repaint()
        End Sub

        Public Overrides Function ToString() As String
            Return Caption
        End Function
    End Class

    Public Class TileViewColumn
        Inherits GridColumn
    End Class

    ''' <summary>The view's columns; Item(fieldName) finds one by FieldName (Nothing when none).</summary>
    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)
        Private ReadOnly _view As ColumnView

        Friend Sub New(view As ColumnView)
            _view = view
        End Sub

        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return Me.FirstOrDefault(Function(c) c.FieldName = fieldName)
            End Get
        End Property

        Public Sub AddRange(columns As GridColumn())
            For Each c In columns
                Add(c)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            MyBase.InsertItem(index, item)
            item.View = _view
            _view.LayoutChanged()
        End Sub
    End Class

    Public Class GridColumnSortInfo
        Public Sub New(column As GridColumn, sortOrder As ColumnSortOrder)
            Me.Column = column : Me.SortOrder = sortOrder
        End Sub

        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property SortOrder As ColumnSortOrder
    End Class

    ''' <summary>Adding a sort info sorts its column.</summary>
    Public Class GridColumnSortInfoCollection
        Inherits Collection(Of GridColumnSortInfo)

        Public Sub AddRange(infos As GridColumnSortInfo())
            For Each i In infos
                Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumnSortInfo)
            MyBase.InsertItem(index, item)
            item.Column.SortOrder = item.SortOrder
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Class FocusedRowObjectChangedEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Empty in this stub, unlike DevExpress, whose arguments give the changed cell's row handle,
    ''' column and value.
    ''' </summary>
    Public Class CellValueChangedEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>Lets a handler replace the text a cell shows.</summary>
    Public Class CustomColumnDisplayTextEventArgs
        Inherits EventArgs

        Friend Sub New(column As GridColumn, value As Object, displayText As String)
            Me.Column = column : Me.Value = value : Me.DisplayText = displayText
        End Sub

        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Property DisplayText As String
    End Class

    ''' <summary>Drawing surface handed to CustomDrawCell handlers.</summary>
    Public Class GraphicsCache
        Private ReadOnly _g As System.Drawing.Graphics

        Friend Sub New(g As System.Drawing.Graphics)
            _g = g
        End Sub

        Public Sub DrawImage(image As Image, location As Point)
            _g.DrawImage(image, location)
        End Sub
    End Class

    ''' <summary>A cell about to be painted; DefaultDraw paints it as usual (once), the handler may then draw over it.</summary>
    Public Class RowCellCustomDrawEventArgs
        Inherits EventArgs
        Private ReadOnly _paint As Action
        Private _drawn As Boolean

        Friend Sub New(rowHandle As Integer, column As GridColumn, cellValue As Object, bounds As Rectangle, cache As GraphicsCache, paint As Action)
            Me.RowHandle = rowHandle : Me.Column = column : Me.CellValue = cellValue : Me.Bounds = bounds : Me.Cache = cache
            _paint = paint
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public ReadOnly Property Bounds As Rectangle
        Public ReadOnly Property Cache As GraphicsCache

        Public Sub DefaultDraw()
            If _drawn Then Return
            _drawn = True
            _paint()
        End Sub
    End Class

    ''' <summary>Base of the views a GridControl shows; Surface is the control that displays it.</summary>
    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Protected Initializing As Boolean

        Public Property Name As String
        Public Property GridControl As GridControl
        Friend MustOverride ReadOnly Property Surface As Control
        Friend MustOverride Sub Bind()

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            Initializing = True
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
            Initializing = False
        End Sub
    End Class

    ''' <summary>A view over the rows of its GridControl's DataSource: columns, sorting, row handles (a row's place in
    ''' the current sort; invalid handles read as Nothing), the focused row, cell values and their events.
    ''' Subclasses only draw: OnLayoutChanged (columns/options), OnRowsChanged (rows), OnFocusMoved.</summary>
    Public MustInherit Class ColumnView
        Inherits BaseView
        Private _list As IList, _props As PropertyDescriptorCollection, _order As New List(Of Integer)
        Private _focused As Integer = -1, _focusKey As Object, _stale, _pending As Boolean

        Public Sub New()
            Columns = New GridColumnCollection(Me)
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property SortInfo As New GridColumnSortInfoCollection

        Public Event FocusedRowObjectChanged(sender As Object, e As FocusedRowObjectChangedEventArgs)
        Public Event CellValueChanged(sender As Object, e As CellValueChangedEventArgs)
        Public Event RowDeleted As RowDeletedEventHandler
        Public Event CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs)

        Protected Friend MustOverride Sub OnLayoutChanged()
        Protected Friend MustOverride Sub OnRowsChanged()
        Protected Friend MustOverride Sub OnFocusMoved()

        Public Overrides Sub EndInit()
            MyBase.EndInit()
            LayoutChanged()
        End Sub

        Friend Sub LayoutChanged()
            If Not Initializing Then OnLayoutChanged()
        End Sub

        Friend Sub Repaint()
            Surface.Invalidate(True)
        End Sub

        ''' <summary>Re-reads the schema and rows of the GridControl's DataSource and focuses the first row.</summary>
        Friend Overrides Sub Bind()
            Dim bl = TryCast(_list, IBindingList)
            If bl IsNot Nothing Then RemoveHandler bl.ListChanged, AddressOf OnListChanged
            Dim had = _list IsNot Nothing
            Dim src = GridControl?.DataSource
            _list = If(TypeOf src Is IListSource, DirectCast(src, IListSource).GetList(), TryCast(src, IList))
            bl = TryCast(_list, IBindingList)
            If bl IsNot Nothing Then AddHandler bl.ListChanged, AddressOf OnListChanged
            ReadRows()
            If Columns.Count = 0 AndAlso _props IsNot Nothing Then
                Dim was = Initializing
                Initializing = True
                For Each p As PropertyDescriptor In _props
                    Columns.Add(New GridColumn With {.FieldName = p.Name, .Caption = p.Name, .VisibleIndex = Columns.Count})
                Next
                Initializing = was
            End If
            _focused = If(_order.Count > 0, 0, -1)
            _focusKey = KeyAt(_focused)
            LayoutChanged()
            If had OrElse _list IsNot Nothing Then RaiseEvent FocusedRowObjectChanged(Me, New FocusedRowObjectChangedEventArgs)
        End Sub

        ''' <summary>Reads the fields and the row order (sorted by the sorted columns, earliest sort first).</summary>
        Private Sub ReadRows()
            _props = If(_list Is Nothing, Nothing, ListBindingHelper.GetListItemProperties(_list))
            Dim order = Enumerable.Range(0, If(_list Is Nothing, 0, _list.Count)).ToList()
            Dim keys = Columns.Where(Function(c) c.SortOrder <> ColumnSortOrder.None AndAlso Prop(c.FieldName) IsNot Nothing).
                               OrderBy(Function(c) c.SortIndex).ToList()
            If keys.Count > 0 Then order.Sort(Function(a, b) CompareRows(a, b, keys))
            _order = order
            _stale = False
        End Sub

        Private Function CompareRows(a As Integer, b As Integer, keys As List(Of GridColumn)) As Integer
            For Each c In keys
                Dim p = Prop(c.FieldName)
                Dim r = CompareValues(p.GetValue(_list(a)), p.GetValue(_list(b)))
                If r <> 0 Then Return If(c.SortOrder = ColumnSortOrder.Descending, -r, r)
            Next
            Return a.CompareTo(b)
        End Function

        ''' <summary>Empty values first; values of different types compare as text.</summary>
        Private Shared Function CompareValues(x As Object, y As Object) As Integer
            Dim nx = x Is Nothing OrElse TypeOf x Is DBNull, ny = y Is Nothing OrElse TypeOf y Is DBNull
            If nx OrElse ny Then Return If(ny, 1, 0) - If(nx, 1, 0)
            Try
                Return Comparer.Default.Compare(x, y)
            Catch ex As ArgumentException
                Return String.Compare(x.ToString(), y.ToString(), StringComparison.CurrentCulture)
            End Try
        End Function

        ''' <summary>The list changed underneath: re-read at the next access, redraw from the message loop (never in a paint).</summary>
        Private Sub OnListChanged(sender As Object, e As ListChangedEventArgs)
            _stale = True
            If _pending OrElse GridControl Is Nothing OrElse Not GridControl.IsHandleCreated Then Return
            _pending = True
            GridControl.BeginInvoke(New Action(Sub()
                                                   _pending = False
                                                   ShowRows()
                                               End Sub))
        End Sub

        ''' <summary>Re-reads the rows if the list changed, keeping the focus on the same row if it is still there.</summary>
        Private Sub Sync()
            If Not _stale Then Return
            ReadRows()
            Dim h = IndexOfKey(_focusKey)
            MoveFocus(If(h >= 0, h, Math.Min(Math.Max(_focused, 0), _order.Count - 1)))
        End Sub

        Friend Sub ShowRows()
            Sync()
            OnRowsChanged()
        End Sub

        Friend Sub SortChanged()
            _stale = True
            ShowRows()
        End Sub

        Private Function KeyAt(h As Integer) As Object
            If h < 0 OrElse h >= _order.Count OrElse _order(h) >= _list.Count Then Return Nothing
            Dim row = _list(_order(h))
            Return If(TypeOf row Is DataRowView, DirectCast(row, DataRowView).Row, row)
        End Function

        Private Function IndexOfKey(key As Object) As Integer
            If key Is Nothing Then Return -1
            For h = 0 To _order.Count - 1
                If KeyAt(h) Is key Then Return h
            Next
            Return -1
        End Function

        ''' <summary>Focuses handle <paramref name="h"/>; FocusedRowObjectChanged when that is another row.</summary>
        Private Sub MoveFocus(h As Integer)
            Dim key = KeyAt(h)
            Dim changed = key IsNot _focusKey
            _focused = h : _focusKey = key
            OnFocusMoved()
            If changed Then RaiseEvent FocusedRowObjectChanged(Me, New FocusedRowObjectChangedEventArgs)
        End Sub

        Private Function Prop(fieldName As String) As PropertyDescriptor
            Return If(_props Is Nothing OrElse String.IsNullOrEmpty(fieldName), Nothing, _props.Find(fieldName, True))
        End Function

        Private Function GetRow(rowHandle As Integer) As Object
            Sync()
            If rowHandle < 0 OrElse rowHandle >= _order.Count OrElse _order(rowHandle) >= _list.Count Then Return Nothing
            Return _list(_order(rowHandle))
        End Function

        ''' <summary>Focused handle without re-reading (for drawing).</summary>
        Friend ReadOnly Property FocusedHandle As Integer
            Get
                Return _focused
            End Get
        End Property

        Public ReadOnly Property DataRowCount As Integer
            Get
                Sync()
                Return _order.Count
            End Get
        End Property

        ''' <summary>Negative when there are no rows; set values past the end focus the last row.</summary>
        Public Property FocusedRowHandle As Integer
            Get
                Sync()
                Return _focused
            End Get
            Set(value As Integer)
                Sync()
                If value >= 0 AndAlso _order.Count > 0 Then MoveFocus(Math.Min(value, _order.Count - 1))
            End Set
        End Property

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim row = GetRow(rowHandle), p = Prop(fieldName)
            Return If(row Is Nothing OrElse p Is Nothing, Nothing, p.GetValue(row))
        End Function

        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(FocusedRowHandle, fieldName)
        End Function

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            Return TryCast(GetRow(rowHandle), DataRowView)?.Row
        End Function

        ''' <summary>Writes a cell of a table row; "" or Nothing in a non-text column is stored as DBNull.</summary>
        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            Dim row = GetRow(rowHandle), p = Prop(fieldName)
            If row Is Nothing OrElse p Is Nothing Then Return
            If TypeOf row Is DataRowView AndAlso (value Is Nothing OrElse (p.PropertyType IsNot GetType(String) AndAlso TypeOf value Is String AndAlso CStr(value) = "")) Then
                value = DBNull.Value
            End If
            p.SetValue(row, value)
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs)
        End Sub

        Public Sub SetFocusedRowCellValue(fieldName As String, value As Object)
            SetRowCellValue(FocusedRowHandle, fieldName, value)
        End Sub

        ''' <summary>Appends a row and focuses it; without a DataSource the view first gets a table of its columns' fields.</summary>
        Public Sub AddNewRow()
            If _list Is Nothing AndAlso GridControl IsNot Nothing Then
                Dim t As New DataTable
                For Each c In Columns
                    If c.FieldName <> "" AndAlso Not t.Columns.Contains(c.FieldName) Then t.Columns.Add(c.FieldName, GetType(Object))
                Next
                GridControl.DataSource = t
            End If
            Dim bl = TryCast(_list, IBindingList)
            If bl Is Nothing OrElse Not bl.AllowNew Then Return
            Dim item = bl.AddNew()
            TryCast(item, IEditableObject)?.EndEdit()
            SortChanged()
            Dim h = IndexOfKey(If(TypeOf item Is DataRowView, DirectCast(item, DataRowView).Row, item))
            If h >= 0 Then MoveFocus(h)
        End Sub

        Public Sub DeleteRow(rowHandle As Integer)
            Dim row = GetRow(rowHandle)
            If row Is Nothing Then Return
            If TypeOf row Is DataRowView Then DirectCast(row, DataRowView).Row.Delete() Else _list.Remove(row)
            SortChanged()
            RaiseEvent RowDeleted(Me, New RowDeletedEventArgs)
        End Sub

        Public Sub ClearSorting()
            For Each c In Columns
                c.SetSort(ColumnSortOrder.None)
            Next
            SortChanged()
        End Sub

        ''' <summary>The stand-in has no column filters.</summary>
        Public Sub ClearColumnsFilter()
        End Sub

        Public Sub RefreshData()
            SortChanged()
        End Sub

        ''' <summary>
        ''' Repaints the whole surface and ignores rowHandle (and column in RefreshRowCell), where
        ''' DevExpress refreshes only that row or cell.
        ''' </summary>
        Public Sub RefreshRow(rowHandle As Integer)
            Repaint()
        End Sub

        Public Sub RefreshRowCell(rowHandle As Integer, column As GridColumn)
            Repaint()
        End Sub

        ''' <summary>Visible columns in VisibleIndex order.</summary>
        Friend Function ShownColumns() As List(Of GridColumn)
            Return Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
        End Function

        ''' <summary>The text a cell shows: a lookup editor's text, else the column's DisplayFormat or else its cell editor's
        ''' text, then CustomColumnDisplayText.</summary>
        Friend Function GetCellText(rowHandle As Integer, column As GridColumn) As String
            Dim v = GetRowCellValue(rowHandle, column.FieldName)
            Dim text = If(column.ColumnEdit IsNot Nothing AndAlso (column.DisplayFormat.FormatType = FormatType.None OrElse
                                                                   TypeOf column.ColumnEdit Is RepositoryItemLookUpEdit),
                          column.ColumnEdit.GetDisplayText(v), column.DisplayFormat.GetDisplayText(v))
            Dim e As New CustomColumnDisplayTextEventArgs(column, v, text)
            RaiseEvent CustomColumnDisplayText(Me, e)
            Return e.DisplayText
        End Function

        Friend Function GetCellText(rowHandle As Integer, fieldName As String) As String
            Dim c = Columns(fieldName)
            If c IsNot Nothing Then Return GetCellText(rowHandle, c)
            Return If(GetRowCellValue(rowHandle, fieldName)?.ToString(), "")
        End Function

        ''' <summary>Writes the visible columns (captions, then each row's cell texts) as an XML Spreadsheet 2003 file.</summary>
        Public Sub ExportToXls(path As String)
            ' DevExpress writes a binary Excel 97-2003 workbook here, while this stub writes XML
            ' Spreadsheet text with every cell typed as String, whatever the extension of path.
            Dim ss As XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
            Dim cols = ShownColumns()
            Dim makeRow = Function(texts As IEnumerable(Of String)) New XElement(ss + "Row", texts.Select(
                Function(t) New XElement(ss + "Cell", New XElement(ss + "Data", New XAttribute(ss + "Type", "String"), t))))
            Dim table As New XElement(ss + "Table", makeRow(cols.Select(Function(c) c.Caption)))
            For h = 0 To DataRowCount - 1
                Dim row = h
                table.Add(makeRow(cols.Select(Function(c) GetCellText(row, c)).ToList()))
            Next
            Dim book As New XElement(ss + "Workbook", New XAttribute(XNamespace.Xmlns + "ss", ss.NamespaceName),
                                     New XElement(ss + "Worksheet", New XAttribute(ss + "Name", "Sheet1"), table))
            Call New XDocument(New XDeclaration("1.0", "utf-8", Nothing),
                               New XProcessingInstruction("mso-application", "progid=""Excel.Sheet"""), book).Save(path)
        End Sub
    End Class

End Namespace
