' Stand-in for DevExpress WinForms (not DevExpress code): DevExpress.XtraEditors enums, DevExpress.XtraEditors.Controls
' (editor buttons, items, columns) and DevExpress.XtraEditors.Repository (the editors' Properties / grid cell editors).
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors

    Public Enum ImageAlignToText
        [Default]
        LeftCenter
        TopCenter
    End Enum

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Vertical
    End Enum

    Public Enum LineLocation
        [Default]
        Bottom
    End Enum

    Public Enum SplitCollapsePanel
        None
        Panel2
    End Enum

    Public Enum SplitFixedPanel
        None
        Panel2
    End Enum

    Public Enum SplitPanelVisibility
        Both
        Panel1
    End Enum

    Public Enum FindMode
        [Default]
        Always
    End Enum

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        Style3D
    End Enum

    Public Enum ButtonPredefines
        Ellipsis
        Combo
        Delete
        Glyph
        Plus
        Right
        Search
        Separator
        Undo
    End Enum

    Public Enum CameraMenuItemVisibility
        [Default]
        Auto
    End Enum

    Public Enum PictureSizeMode
        Clip
        Squeeze
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
    End Enum

    ''' <summary>A collection that reports every change (and every change of an item that reports its own).</summary>
    Public Class EditorCollection(Of T)
        Inherits Collection(Of T)
        Friend Event Changed As EventHandler

        Public Sub AddRange(items As T())
            For Each x In items
                Add(x)
            Next
        End Sub

        Protected Overridable Sub OnCollectionChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Private Sub ItemChanged(sender As Object, e As EventArgs)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            Dim o = TryCast(item, OptionsBase)
            If o IsNot Nothing Then AddHandler o.Changed, AddressOf ItemChanged
            OnCollectionChanged()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            MyBase.SetItem(index, item)
            OnCollectionChanged()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            OnCollectionChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            OnCollectionChanged()
        End Sub
    End Class

    Public Class EditorButtonImageOptions
        Inherits ImageOptions
    End Class

    ''' <summary>A button beside an editor's text; Index is its place in the Buttons collection (separators and hidden ones count).</summary>
    Public Class EditorButton
        Inherits OptionsBase
        Private _visible As Boolean = True, _enabled As Boolean = True, _caption As String = "", _index As Integer = -1

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean,
                       isLeft As Boolean, imageOptions As EditorButtonImageOptions, shortcut As KeyShortcut,
                       appearance As AppearanceObject, appearanceHovered As AppearanceObject, appearancePressed As AppearanceObject,
                       appearanceDisabled As AppearanceObject, toolTip As String, tag As Object, superTip As SuperToolTip,
                       toolTipAnchor As ToolTipAnchor)
            Me.Kind = kind : _caption = caption : Me.Width = width : _enabled = enabled : _visible = visible
            Me.IsLeft = isLeft : Me.ImageOptions = If(imageOptions, New EditorButtonImageOptions) : Me.Shortcut = shortcut
            Me.Appearance = appearance : Me.AppearanceHovered = appearanceHovered : Me.AppearancePressed = appearancePressed
            Me.AppearanceDisabled = appearanceDisabled : Me.ToolTip = toolTip : Me.Tag = tag : Me.SuperTip = superTip
            Me.ToolTipAnchor = toolTipAnchor
        End Sub

        Public ReadOnly Property Kind As ButtonPredefines
        Public Property Index As Integer
            Get
                Return _index
            End Get
            Friend Set(value As Integer)
                _index = value
            End Set
        End Property
        Public Property Width As Integer = -1
        Public Property IsLeft As Boolean
        Public Property ImageOptions As New EditorButtonImageOptions
        Public Property Shortcut As KeyShortcut
        Public Property Appearance As AppearanceObject
        Public Property AppearanceHovered As AppearanceObject
        Public Property AppearancePressed As AppearanceObject
        Public Property AppearanceDisabled As AppearanceObject
        Public Property ToolTip As String
        Public Property Tag As Object
        Public Property SuperTip As SuperToolTip
        Public Property ToolTipAnchor As ToolTipAnchor

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                SetField(_caption, value)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                SetField(_visible, value)
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                SetField(_enabled, value)
            End Set
        End Property

        ''' <summary>True when the key combination is this button's shortcut.</summary>
        Friend Function Matches(keyData As Keys) As Boolean
            Return Shortcut IsNot Nothing AndAlso Shortcut.Key <> Keys.None AndAlso Shortcut.Key = keyData
        End Function
    End Class

    Public Class EditorButtonCollection
        Inherits EditorCollection(Of EditorButton)

        Protected Overrides Sub OnCollectionChanged()
            For i = 0 To Count - 1
                Me(i).Index = i
            Next
            MyBase.OnCollectionChanged()
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs

        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub

        Public ReadOnly Property Button As EditorButton
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    Public Class ComboBoxItemCollection
        Inherits EditorCollection(Of Object)

        ''' <summary>Adds any collection's items (e.g. grid columns, shown by their ToString).</summary>
        Public Overloads Sub AddRange(items As ICollection)
            For Each x In items
                Add(x)
            Next
        End Sub
    End Class

    Public Class ImageComboBoxItem
        Public Sub New()
        End Sub

        Public Sub New(description As String, value As Object, imageIndex As Integer)
            Me.Description = description : Me.Value = value : Me.ImageIndex = imageIndex
        End Sub

        Public Property Description As String = ""
        Public Property Value As Object
        Public Property ImageIndex As Integer = -1

        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Public Class ImageComboBoxItemCollection
        Inherits EditorCollection(Of ImageComboBoxItem)

        Public Overloads Sub AddRange(items As ImageComboBoxItemCollection)
            AddRange(items.ToArray())
        End Sub

        ''' <summary>Index of the item whose Value matches <paramref name="value"/>, or -1.</summary>
        Friend Function IndexOfValue(value As Object) As Integer
            For i = 0 To Count - 1
                If Repository.RepositoryItem.SameValue(Me(i).Value, value) Then Return i
            Next
            Return -1
        End Function
    End Class

    Public Class LookUpColumnInfo
        Public Sub New(fieldName As String, caption As String)
            Me.FieldName = fieldName : Me.Caption = caption
        End Sub

        Public Sub New(fieldName As String, caption As String, width As Integer, formatType As FormatType, formatString As String,
                       visible As Boolean, alignment As HorzAlignment, sortOrder As DevExpress.Data.ColumnSortOrder,
                       allowSort As DefaultBoolean)
            Me.New(fieldName, caption)
            Me.Width = width : Me.FormatType = formatType : Me.FormatString = formatString : Me.Visible = visible
            Me.Alignment = alignment : Me.SortOrder = sortOrder : Me.AllowSort = allowSort
        End Sub

        Public Property FieldName As String
        Public Property Caption As String
        Public Property Width As Integer = 20
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""
        Public Property Visible As Boolean = True
        Public Property Alignment As HorzAlignment
        Public Property SortOrder As DevExpress.Data.ColumnSortOrder
        Public Property AllowSort As DefaultBoolean
    End Class

    Public Class LookUpColumnInfoCollection
        Inherits EditorCollection(Of LookUpColumnInfo)
    End Class

    Public Class RadioGroupItem
        Public Sub New(value As Object, description As String)
            Me.Value = value : Me.Description = description
        End Sub

        Public Property Value As Object
        Public Property Description As String
    End Class

    Public Class RadioGroupItemCollection
        Inherits EditorCollection(Of RadioGroupItem)
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Class MaskSettings
        Private ReadOnly _values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public Sub [Set](name As String, value As Object)
            _values(name) = value
        End Sub

        Friend Function [Get](name As String) As Object
            Dim v As Object = Nothing
            _values.TryGetValue(name, v)
            Return v
        End Function
    End Class

    Public Class MaskProperties
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class

    ''' <summary>Settings shared by an editor control and grid cells; Changed tells the users to refresh.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize
        Private _readOnly As Boolean
        Friend Event Changed As EventHandler

        Public Sub New()
            AddHandler Appearance.Changed, AddressOf Relay
        End Sub

        Protected Sub Relay(sender As Object, e As EventArgs)
            OnPropertiesChanged()
        End Sub

        Protected Friend Sub OnPropertiesChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Property Name As String
        Public Property AccessibleName As String
        Public Property AutoHeight As Boolean = True
        Public Property BorderStyle As BorderStyles
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                If _readOnly = value Then Return
                _readOnly = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Overridable Function GetDisplayText(value As Object) As String
            Return DisplayFormat.GetDisplayText(value)
        End Function

        Public Overridable Function GetDisplayImage(value As Object) As Image
            Return Nothing
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            OnPropertiesChanged()
        End Sub

        Friend Shared Function IsNull(value As Object) As Boolean
            Return value Is Nothing OrElse TypeOf value Is DBNull
        End Function

        ''' <summary>Equal values, also across numeric types and strings (database keys come back as Int16, Decimal...).</summary>
        Friend Shared Function SameValue(a As Object, b As Object) As Boolean
            If IsNull(a) OrElse IsNull(b) Then Return IsNull(a) AndAlso IsNull(b)
            Return Equals(a, b) OrElse String.Equals(a.ToString().Trim(), b.ToString().Trim())
        End Function

        ''' <summary>Field <paramref name="name"/> of a list row (DataRowView, DataRow or object property).</summary>
        Friend Shared Function FieldOf(row As Object, name As String) As Object
            If row Is Nothing OrElse String.IsNullOrEmpty(name) Then Return row
            Dim drv = TryCast(row, DataRowView)
            If drv IsNot Nothing Then Return If(drv.Row.Table.Columns.Contains(name), drv(name), Nothing)
            Dim dr = TryCast(row, DataRow)
            If dr IsNot Nothing Then Return If(dr.Table.Columns.Contains(name), dr(name), Nothing)
            Dim p = TypeDescriptor.GetProperties(row).Find(name, True)
            Return If(p Is Nothing, row, p.GetValue(row))
        End Function
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Private _maxLength As Integer

        Public Property NullText As String = ""
        Public Property NullValuePrompt As String
        Public ReadOnly Property MaskSettings As New MaskSettings

        Public Property MaxLength As Integer
            Get
                Return _maxLength
            End Get
            Set(value As Integer)
                _maxLength = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Overrides Function GetDisplayText(value As Object) As String
            Return If(IsNull(value), NullText, MyBase.GetDisplayText(value))
        End Function
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Private _style As TextEditStyles

        Public Sub New()
            AddHandler Buttons.Changed, AddressOf Relay
        End Sub

        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Event ButtonClick As ButtonPressedEventHandler

        Public Property TextEditStyle As TextEditStyles
            Get
                Return _style
            End Get
            Set(value As TextEditStyles)
                _style = value
                OnPropertiesChanged()
            End Set
        End Property

        ''' <summary>Raises ButtonClick for Buttons(index) (ignored for a missing index or a separator).</summary>
        Public Sub PerformButtonClick(index As Integer)
            ' In this stub a hidden or disabled button still raises ButtonClick when its index is
            ' passed. Only a missing index or a separator is skipped.
            If index < 0 OrElse index >= Buttons.Count OrElse Buttons(index).Kind = ButtonPredefines.Separator Then Return
            RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(Buttons(index)))
        End Sub

        ''' <summary>Index of the visible, enabled button whose shortcut is <paramref name="keyData"/>, or -1.</summary>
        Friend Function ShortcutButton(keyData As Keys) As Integer
            For Each b In Buttons
                If b.Visible AndAlso b.Enabled AndAlso b.Matches(keyData) Then Return b.Index
            Next
            Return -1
        End Function
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit

        ''' <summary>A time in the mask's format ("t" = short time when none is set).</summary>
        Public Overrides Function GetDisplayText(value As Object) As String
            If Not TypeOf value Is Date Then Return MyBase.GetDisplayText(value)
            Dim m = TryCast(MaskSettings.Get("mask"), String)
            Return CDate(value).ToString(If(String.IsNullOrEmpty(m), "t", m))
        End Function
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit

        Public Property CalendarTimeEditing As DefaultBoolean
        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemTimeEdit
        Public ReadOnly Property Mask As New MaskProperties
        Public Property UseMaskAsDisplayFormat As Boolean

        ''' <summary>The mask when it is the display format, else DisplayFormat, else the short date.</summary>
        Friend ReadOnly Property EffectiveFormat As String
            Get
                Dim m = TryCast(MaskSettings.Get("mask"), String)
                If (UseMaskAsDisplayFormat OrElse Mask.UseMaskAsDisplayFormat) AndAlso Not String.IsNullOrEmpty(m) Then Return m
                Return If(String.IsNullOrEmpty(DisplayFormat.FormatString), "d", DisplayFormat.FormatString)
            End Get
        End Property

        Public Overrides Function GetDisplayText(value As Object) As String
            Return If(TypeOf value Is Date, CDate(value).ToString(EffectiveFormat), MyBase.GetDisplayText(value))
        End Function
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit

        Public Sub New()
            AddHandler Items.Changed, AddressOf Relay
        End Sub

        Public ReadOnly Property Items As New ComboBoxItemCollection
    End Class

    ''' <summary>Items map a value to a description and an image index into SmallImages/LargeImages.</summary>
    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItemButtonEdit

        Public Sub New()
            AddHandler Items.Changed, AddressOf Relay
        End Sub

        Public ReadOnly Property Items As New ImageComboBoxItemCollection
        Public Property SmallImages As Object
        Public Property LargeImages As Object

        Public Overrides Function GetDisplayText(value As Object) As String
            Dim i = Items.IndexOfValue(value)
            Return If(i < 0, MyBase.GetDisplayText(value), Items(i).Description)
        End Function

        Public Overrides Function GetDisplayImage(value As Object) As Image
            Dim i = Items.IndexOfValue(value)
            Return If(i < 0, Nothing, ImageAt(Items(i).ImageIndex))
        End Function

        ''' <summary>Image <paramref name="index"/> of SmallImages (or LargeImages), an ImageCollection or ImageList.</summary>
        Friend Function ImageAt(index As Integer) As Image
            If index < 0 Then Return Nothing
            Dim source = If(SmallImages, LargeImages)
            Dim images As IList = TryCast(source, ImageCollection)?.Images
            If images Is Nothing Then images = TryCast(source, ImageList)?.Images
            Return If(images IsNot Nothing AndAlso index < images.Count, CType(images(index), Image), Nothing)
        End Function
    End Class

    ''' <summary>Shows DisplayMember of the DataSource row whose ValueMember equals the value.</summary>
    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemButtonEdit
        Private _source As Object, _valueMember, _displayMember As String

        Public Sub New()
            AddHandler Columns.Changed, AddressOf Relay
        End Sub

        Public ReadOnly Property Columns As New LookUpColumnInfoCollection
        Public Property DropDownRows As Integer = 7

        Public Property DataSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return _valueMember
            End Get
            Set(value As String)
                _valueMember = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return _displayMember
            End Get
            Set(value As String)
                _displayMember = value
                OnPropertiesChanged()
            End Set
        End Property

        ''' <summary>The rows of DataSource (empty when there is none).</summary>
        Friend Function Rows() As IList
            If _source Is Nothing OrElse TypeOf _source Is String Then Return New Object() {}
            Return If(ListBindingHelper.GetList(_source), New Object() {})
        End Function

        Friend Function RowValue(row As Object) As Object
            Return FieldOf(row, ValueMember)
        End Function

        Friend Function RowText(row As Object) As String
            Dim v = FieldOf(row, If(String.IsNullOrEmpty(DisplayMember), ValueMember, DisplayMember))
            Return If(IsNull(v), "", v.ToString())
        End Function

        Friend Function IndexOfValue(value As Object) As Integer
            If IsNull(value) Then Return -1
            Dim list = Rows()
            For i = 0 To list.Count - 1
                If SameValue(RowValue(list(i)), value) Then Return i
            Next
            Return -1
        End Function

        Public Overrides Function GetDisplayText(value As Object) As String
            Dim i = IndexOfValue(value)
            Return If(i < 0, If(IsNull(value), NullText, ""), RowText(Rows()(i)))
        End Function
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private _caption As String = ""

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                OnPropertiesChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemToggleSwitch
        Inherits RepositoryItem

        Public Property OnText As String = "On"
        Public Property OffText As String = "Off"
        Public Property GlyphAlignment As HorzAlignment
        Public Property ContentAlignment As HorzAlignment
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem

        Public Sub New()
            AddHandler Items.Changed, AddressOf Relay
        End Sub

        Public ReadOnly Property Items As New RadioGroupItemCollection
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem

        Public Property SizeMode As PictureSizeMode
        Public Property ShowCameraMenuItem As CameraMenuItemVisibility
    End Class

End Namespace
