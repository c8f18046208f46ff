' Stand-in for DevExpress WinForms (not DevExpress code): DevExpress.XtraEditors forms and editors (TextEdit, ButtonEdit,
' MemoEdit, DateEdit, TimeEdit, ComboBoxEdit, ImageComboBoxEdit, LookUpEdit, CheckEdit, ToggleSwitch, RadioGroup, PictureEdit).
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.LookAndFeel

    Public Class UserLookAndFeel
        Public Property SkinName As String
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    Public Class FormIconOptions
        Inherits OptionsBase
        Private _icon As Icon, _image As Image

        Public Property Icon As Icon
            Get
                Return _icon
            End Get
            Set(value As Icon)
                SetField(_icon, value)
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                SetField(_image, value)
            End Set
        End Property
    End Class

    ''' <summary>A Form whose IconOptions.Icon becomes its icon.</summary>
    Public Class XtraForm
        Inherits Form

        Public Sub New()
            AddHandler IconOptions.Changed, Sub() If IconOptions.Icon IsNot Nothing Then Icon = IconOptions.Icon
        End Sub

        Public ReadOnly Property IconOptions As New FormIconOptions
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
    End Class

    Public Class XtraUserControl
        Inherits UserControl
    End Class

    ''' <summary>Base of the editors: holds EditValue (raising EditValueChanged) and the Properties it shares with grid cells.</summary>
    Public MustInherit Class BaseEdit
        Inherits Control
        Private _value As Object
        Private ReadOnly _properties As RepositoryItem

        Protected Sub New(properties As RepositoryItem)
            _properties = properties
            SetStyle(ControlStyles.Selectable, True)
            AddHandler properties.Changed, Sub() OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Properties As RepositoryItem
            Get
                Return _properties
            End Get
        End Property

        ''' <summary>
        ''' EnterMoveNextControl is only stored in this stub, and nothing reads it. In DevExpress,
        ''' setting it to true makes Enter move focus to the next control.
        ''' </summary>
        Public Property EnterMoveNextControl As Boolean
        Public Property MenuManager As Object
        ''' <summary>
        ''' StyleController and MenuManager are only stored in this stub, and nothing reads them. In
        ''' DevExpress, a StyleController gives the editor the appearance and look of that
        ''' component, and a MenuManager supplies the editor's context menus.
        ''' </summary>
        Public Property StyleController As Object
        Public Event EditValueChanged As EventHandler

        Public Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                SetEditValue(value, True)
            End Set
        End Property

        ''' <summary>Stores a (converted) value; <paramref name="show"/> = also redisplay it.</summary>
        Protected Sub SetEditValue(value As Object, show As Boolean)
            value = ConvertValue(value)
            If Equals(value, _value) Then Return
            _value = value
            If show Then UpdateDisplay()
            OnEditValueChanged(EventArgs.Empty)
        End Sub

        Protected Overridable Function ConvertValue(value As Object) As Object
            Return value
        End Function

        Protected Overridable Sub OnEditValueChanged(e As EventArgs)
            RaiseEvent EditValueChanged(Me, e)
        End Sub

        ''' <summary>Shows the current value.</summary>
        Protected MustOverride Sub UpdateDisplay()

        ''' <summary>The control the Properties.Appearance colours and font go to.</summary>
        Protected Overridable ReadOnly Property AppearanceTarget As Control
            Get
                Return Me
            End Get
        End Property

        Protected Overridable Sub OnPropertiesChanged()
            _properties.Appearance.ApplyTo(AppearanceTarget)
            UpdateDisplay()
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            OnPropertiesChanged()
        End Sub
    End Class

    ''' <summary>A bordered single-line text box; EditValue follows the typed text.</summary>
    Public Class TextEdit
        Inherits BaseEdit
        Protected ReadOnly Box As New TextBox With {.BorderStyle = BorderStyle.None}
        Private ReadOnly _picture As New PictureBox With {.SizeMode = PictureBoxSizeMode.Zoom, .Visible = False}
        Private _showing As Boolean
        ''' <summary>The editor whose typed text is not yet its EditValue, if any.</summary>
        Private Shared _pending As TextEdit

        Public Sub New()
            Me.New(New RepositoryItemTextEdit)
        End Sub

        Protected Sub New(properties As RepositoryItemTextEdit)
            MyBase.New(properties)
            BackColor = SystemColors.Window
            Size = New Size(100, 20)
            Controls.Add(Box)
            Controls.Add(_picture)
            AddHandler Box.TextChanged, AddressOf BoxTextChanged
            AddHandler Box.Validated, Sub() CommitText(True)
            AddHandler Box.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler Box.Click, Sub() OnBoxClick()
            AddHandler Box.DoubleClick, Sub() OnDoubleClick(EventArgs.Empty)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemTextEdit)
            End Get
        End Property

        Public Overrides Property Text As String
            Get
                Return Box.Text
            End Get
            Set(value As String)
                Box.Text = value
                CommitText(True)
            End Set
        End Property

        Public Property SelectionStart As Integer
            Get
                Return Box.SelectionStart
            End Get
            Set(value As Integer)
                Box.SelectionStart = value
            End Set
        End Property

        Public Property SelectionLength As Integer
            Get
                Return Box.SelectionLength
            End Get
            Set(value As Integer)
                Box.SelectionLength = value
            End Set
        End Property

        ''' <summary>Whether typing changes EditValue at once (else when the editor is left).</summary>
        Protected Overridable ReadOnly Property CommitsWhileTyping As Boolean
            Get
                Return True
            End Get
        End Property

        ''' <summary>Whether the text box accepts typing.</summary>
        Protected Overridable ReadOnly Property TextEditable As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overridable Function ParseText(text As String) As Object
            Return text
        End Function

        Protected Overridable Sub OnBoxClick()
        End Sub

        Private Sub BoxTextChanged(sender As Object, e As EventArgs)
            If Not _showing Then
                If CommitsWhileTyping Then CommitText(False) Else _pending = Me
            End If
            OnTextChanged(EventArgs.Empty)
        End Sub

        ''' <summary>Turns the text typed into an editor that commits when it is left into its EditValue (a bar item's
        ''' click or shortcut takes no focus, and the program reads what the editor shows).</summary>
        Friend Shared Sub CommitPending()
            Dim edit = _pending
            _pending = Nothing
            If edit IsNot Nothing AndAlso Not edit.IsDisposed Then edit.CommitText(True)
        End Sub

        ''' <summary>Turns the typed text into EditValue (if it differs from what the value shows).</summary>
        Protected Sub CommitText(show As Boolean)
            If _showing OrElse Box.Text = Properties.GetDisplayText(EditValue) Then Return
            SetEditValue(ParseText(Box.Text), show)
            If show Then UpdateDisplay()
        End Sub

        Protected Overrides Sub UpdateDisplay()
            _showing = True
            Try
                Box.Text = Properties.GetDisplayText(EditValue)
            Finally
                _showing = False
            End Try
            Dim img = Properties.GetDisplayImage(EditValue)
            If img IsNot _picture.Image OrElse _picture.Visible <> (img IsNot Nothing) Then
                _picture.Image = img
                _picture.Visible = img IsNot Nothing
                PerformLayout()
            End If
        End Sub

        Protected Overrides ReadOnly Property AppearanceTarget As Control
            Get
                Return Box
            End Get
        End Property

        Protected Overrides Sub OnPropertiesChanged()
            Box.MaxLength = If(Properties.MaxLength > 0, Properties.MaxLength, Integer.MaxValue)
            Box.ReadOnly = Properties.ReadOnly OrElse Not TextEditable
            ' WinForms boxes take no transparent colour: an unset or see-through appearance keeps the editor's own.
            If Properties.Appearance.BackColor.A = 255 Then BackColor = Properties.Appearance.BackColor
            Box.BackColor = BackColor
            MyBase.OnPropertiesChanged()
            Invalidate()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Box.Focus()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Properties.BorderStyle <> BorderStyles.NoBorder Then
                Dim c = If(Properties.Appearance.BorderColor.IsEmpty, SystemColors.ControlDark, Properties.Appearance.BorderColor)
                ControlPaint.DrawBorder(e.Graphics, ClientRectangle, c, ButtonBorderStyle.Solid)
            End If
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim area = ClientRectangle
            If Properties.BorderStyle <> BorderStyles.NoBorder Then area.Inflate(-1, -1)
            LayoutSides(area)
            If _picture.Visible Then
                _picture.Bounds = New Rectangle(area.X + 1, area.Y + 1, Math.Min(area.Height - 2, 24), area.Height - 2)
                area.X += _picture.Width + 3 : area.Width -= _picture.Width + 3
            End If
            area.Inflate(-2, 0)
            If Box.Multiline Then
                Box.Bounds = area
            Else
                Box.Bounds = New Rectangle(area.X, area.Y + Math.Max(0, (area.Height - Box.Height) \ 2), Math.Max(area.Width, 0), Box.Height)
            End If
        End Sub

        ''' <summary>Places side parts (buttons) and shrinks <paramref name="area"/> to what is left for the text.</summary>
        Protected Overridable Sub LayoutSides(ByRef area As Rectangle)
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            Box.BackColor = BackColor
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit

        Public Sub New()
            MyBase.New(New RepositoryItemMemoEdit)
            Box.Multiline = True
            Box.AcceptsReturn = True
            Box.ScrollBars = ScrollBars.Vertical
            Size = New Size(100, 96)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemMemoEdit)
            End Get
        End Property
    End Class

    ''' <summary>A TextEdit with EditorButtons beside the text; a click or a button's shortcut raises ButtonClick.</summary>
    Public Class ButtonEdit
        Inherits TextEdit
        Private ReadOnly _parts As New List(Of Control)
        Private _signature As String
        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            Me.New(New RepositoryItemButtonEdit)
        End Sub

        Protected Sub New(properties As RepositoryItemButtonEdit)
            MyBase.New(properties)
            AddHandler properties.ButtonClick, Sub(s, e) OnButtonClick(e)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Protected Overridable Sub OnButtonClick(e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(Me, e)
        End Sub

        ''' <summary>A button was clicked or its shortcut pressed.</summary>
        Protected Overridable Sub OnEditorButtonPressed(button As EditorButton)
            Properties.PerformButtonClick(button.Index)
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            Dim i = Properties.ShortcutButton(keyData)
            If i >= 0 AndAlso Enabled Then
                OnEditorButtonPressed(Properties.Buttons(i))
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Protected Overrides Sub OnPropertiesChanged()
            RebuildButtons()
            MyBase.OnPropertiesChanged()
        End Sub

        ''' <summary>One small clickable box per visible editor button, a gap per separator (rebuilt when the buttons change).</summary>
        Private Sub RebuildButtons()
            Dim sig = String.Join("|", Properties.Buttons.Select(Function(b) $"{b.Kind}{b.Caption}{b.Visible}{b.Enabled}{b.Width}{b.IsLeft}{b.ImageOptions.Image?.GetHashCode()}"))
            If sig = _signature Then Return
            _signature = sig
            For Each c In _parts
                c.Dispose()
            Next
            _parts.Clear()
            For Each b In Properties.Buttons.Where(Function(x) x.Visible)
                Dim part As Control
                If b.Kind = ButtonPredefines.Separator Then
                    part = New Control With {.Width = 3}
                Else
                    Dim img = b.ImageOptions.Image
                    Dim btn As New Label With {.BackColor = SystemColors.Control, .Enabled = b.Enabled, .Image = img,
                        .TextAlign = ContentAlignment.MiddleCenter, .ImageAlign = ContentAlignment.MiddleCenter,
                        .Text = If(img Is Nothing, If(b.Kind = ButtonPredefines.Glyph, b.Caption, GlyphText(b.Kind)), ""),
                        .Width = If(b.Width > 0, b.Width, If(b.Kind = ButtonPredefines.Glyph AndAlso img Is Nothing AndAlso b.Caption <> "",
                                    TextRenderer.MeasureText(b.Caption, Font).Width + 8, 20))}
                    Dim pressed = b
                    AddHandler btn.Click, Sub() OnEditorButtonPressed(pressed)
                    part = btn
                End If
                part.Tag = b
                _parts.Add(part)
                Controls.Add(part)
            Next
            PerformLayout()
        End Sub

        Private Shared Function GlyphText(kind As ButtonPredefines) As String
            Select Case kind
                Case ButtonPredefines.Combo : Return "▾"
                Case ButtonPredefines.Delete : Return "×"
                Case ButtonPredefines.Plus : Return "+"
                Case ButtonPredefines.Right : Return "›"
                Case ButtonPredefines.Undo : Return "↶"
                Case Else : Return "…"
            End Select
        End Function

        Protected Overrides Sub LayoutSides(ByRef area As Rectangle)
            If _parts Is Nothing Then Return ' layout during construction
            Dim left = area.Left, right = area.Right
            For Each part In _parts.Where(Function(p) Not CType(p.Tag, EditorButton).IsLeft).Reverse()
                right -= part.Width
                part.Bounds = New Rectangle(right, area.Top, part.Width, area.Height)
            Next
            For Each part In _parts.Where(Function(p) CType(p.Tag, EditorButton).IsLeft)
                part.Bounds = New Rectangle(left, area.Top, part.Width, area.Height)
                left += part.Width
            Next
            area = New Rectangle(left, area.Top, Math.Max(0, right - left), area.Height)
        End Sub
    End Class

    ''' <summary>A ButtonEdit whose Combo button (or, when the text is not editable, a click on it) opens a drop-down.</summary>
    Public MustInherit Class PopupBaseEdit
        Inherits ButtonEdit
        Private _popup As PopupDropDown
        ''' <summary>What the open drop-down's content does with a key (set by CreateList).</summary>
        Private _popupKey As Func(Of Keys, Boolean)

        Protected Sub New(properties As RepositoryItemButtonEdit)
            MyBase.New(properties)
        End Sub

        Protected Overrides ReadOnly Property CommitsWhileTyping As Boolean
            Get
                Return False
            End Get
        End Property

        Protected Overrides Sub OnEditorButtonPressed(button As EditorButton)
            If button.Kind = ButtonPredefines.Combo Then ShowPopup() Else MyBase.OnEditorButtonPressed(button)
        End Sub

        Protected Overrides Sub OnBoxClick()
            If Not TextEditable AndAlso Not Properties.ReadOnly Then ShowPopup()
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyData = (Keys.Alt Or Keys.Down) OrElse e.KeyData = Keys.F4 Then ShowPopup() : e.Handled = True
        End Sub

        ''' <summary>The drop-down's content (Nothing = no drop-down).</summary>
        Protected MustOverride Function CreatePopup() As Control

        Public Sub ShowPopup()
            If Properties.ReadOnly OrElse Not Enabled Then Return
            ClosePopup()
            _popupKey = Nothing
            Dim content = CreatePopup()
            If content Is Nothing Then Return
            _popup = New PopupDropDown With {.Padding = Padding.Empty, .Font = Font, .KeyHandler = AddressOf PopupKey}
            Dim host As New ToolStripControlHost(content) With {.Margin = Padding.Empty, .Padding = Padding.Empty, .AutoSize = False}
            _popup.Items.Add(host)
            Dim cal = TryCast(content, MonthCalendar)
            If cal IsNot Nothing Then cal.Size = cal.SingleMonthSize
            host.Size = content.Size
            _popup.Show(Me, New Point(0, Height))
        End Sub

        Protected Sub ClosePopup()
            Dim p = _popup
            _popup = Nothing
            If p IsNot Nothing Then p.Dismiss() : p.Dispose()
        End Sub

        ''' <summary>Escape closes the drop-down; other keys go to its content.</summary>
        Private Function PopupKey(key As Keys) As Boolean
            If key = Keys.Escape Then ClosePopup() : Return True
            Return _popupKey IsNot Nothing AndAlso _popupKey(key)
        End Function

        ''' <summary>Mono gives a shown drop-down every key (not the control in it) and takes the keyboard back only when
        ''' the drop-down is dismissed as Escape dismisses it: after Close alone it still holds the keyboard, disposed or not.</summary>
        Private Class PopupDropDown
            Inherits ToolStripDropDown
            Public Property KeyHandler As Func(Of Keys, Boolean)

            Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
                Return KeyHandler(keyData) OrElse MyBase.ProcessCmdKey(msg, keyData)
            End Function

            ''' <summary>Closes it and gives the keyboard back.</summary>
            Public Sub Dismiss()
                If Visible Then ProcessDialogKey(Keys.Escape)
                Close()
            End Sub
        End Class

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then ClosePopup()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>A list of rows (with column headers when given, and images by row) that calls <paramref name="pick"/> with the chosen row.</summary>
        Protected Function CreateList(headers As String(), rows As IList(Of String()), images As IList(Of Image),
                                      selected As Integer, pick As Action(Of Integer), Optional visibleRows As Integer = 8) As ListView
            Dim list As New ListView With {.View = View.Details, .FullRowSelect = True, .MultiSelect = False, .HideSelection = False,
                .HeaderStyle = If(headers Is Nothing, ColumnHeaderStyle.None, ColumnHeaderStyle.Nonclickable), .Font = Font}
            Dim names = If(headers, New String() {""})
            Dim w = Math.Max(Width, 150)
            For Each h In names
                list.Columns.Add(h, (w - 22) \ names.Length)
            Next
            If images IsNot Nothing AndAlso images.Any(Function(i) i IsNot Nothing) Then
                list.SmallImageList = New ImageList With {.ImageSize = New Size(16, 16), .ColorDepth = ColorDepth.Depth32Bit}
                For Each img In images
                    list.SmallImageList.Images.Add(If(img, New Bitmap(16, 16)))
                Next
            End If
            For i = 0 To rows.Count - 1
                Dim item = list.Items.Add(rows(i)(0))
                For c = 1 To rows(i).Length - 1
                    item.SubItems.Add(rows(i)(c))
                Next
                If list.SmallImageList IsNot Nothing Then item.ImageIndex = i
            Next
            If selected >= 0 AndAlso selected < rows.Count Then list.Items(selected).Selected = True : list.Items(selected).Focused = True
            Dim rowHeight = Math.Max(Font.Height + 6, If(list.SmallImageList Is Nothing, 0, 20))
            list.Size = New Size(w, Math.Min(Math.Max(rows.Count, 1), visibleRows) * rowHeight + If(headers Is Nothing, 4, rowHeight + 6))
            Dim choose = Sub()
                             If list.SelectedIndices.Count = 0 Then Return
                             Dim index = list.SelectedIndices(0)
                             ClosePopup()
                             pick(index)
                         End Sub
            AddHandler list.MouseClick, Sub() choose()
            _popupKey = Function(key)
                            If key = Keys.Enter Then choose() : Return True
                            If (key <> Keys.Up AndAlso key <> Keys.Down) OrElse rows.Count = 0 Then Return False
                            Dim i = If(list.SelectedIndices.Count = 0, -1, list.SelectedIndices(0)) + If(key = Keys.Up, -1, 1)
                            i = Math.Max(0, Math.Min(rows.Count - 1, i))
                            list.Items(i).Selected = True : list.Items(i).Focused = True : list.EnsureVisible(i)
                            Return True
                        End Function
            Return list
        End Function
    End Class

    ''' <summary>EditValue is a Date or Nothing; the drop-down is a month calendar.</summary>
    Public Class DateEdit
        Inherits PopupBaseEdit

        Public Sub New()
            MyBase.New(New RepositoryItemDateEdit)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemDateEdit)
            End Get
        End Property

        Protected Overrides Function ConvertValue(value As Object) As Object
            If TypeOf value Is Date Then Return value
            Dim d As Date
            If value IsNot Nothing AndAlso Not TypeOf value Is DBNull AndAlso Date.TryParse(value.ToString(), d) Then Return d
            Return Nothing
        End Function

        Protected Overrides Function ParseText(text As String) As Object
            Dim d As Date
            If text.Trim() = "" Then Return Nothing
            ' The display format, also without its day name ("dd.MM.yyyy dddd" takes 16.12.2026).
            Dim format = Properties.EffectiveFormat
            Dim formats = {format, System.Text.RegularExpressions.Regex.Replace(format, "\s*d{3,}\s*", " ").Trim()}
            If Not Date.TryParseExact(text.Trim(), formats, Nothing, Globalization.DateTimeStyles.None, d) AndAlso
               Not Date.TryParse(text, d) Then Return EditValue
            Return If(TypeOf EditValue Is Date AndAlso d.TimeOfDay = TimeSpan.Zero, d.Date + CDate(EditValue).TimeOfDay, d)
        End Function

        Protected Overrides Function CreatePopup() As Control
            Dim cal As New MonthCalendar With {.MaxSelectionCount = 1}
            If TypeOf EditValue Is Date Then cal.SetDate(CDate(EditValue))
            AddHandler cal.DateSelected, Sub(s, e)
                                             ClosePopup()
                                             Dim time = If(TypeOf EditValue Is Date, CDate(EditValue).TimeOfDay, TimeSpan.Zero)
                                             EditValue = e.Start.Date + time
                                         End Sub
            Return cal
        End Function
    End Class

    ''' <summary>EditValue is a Date whose time is shown; the drop-down lists the half hours.</summary>
    Public Class TimeEdit
        Inherits PopupBaseEdit

        Public Sub New()
            MyBase.New(New RepositoryItemTimeEdit)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemTimeEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemTimeEdit)
            End Get
        End Property

        Protected Overrides Function ParseText(text As String) As Object
            Dim d As Date
            If Not Date.TryParse(text, d) Then Return EditValue
            Return If(TypeOf EditValue Is Date, CDate(EditValue).Date, Date.Today) + d.TimeOfDay
        End Function

        Protected Overrides Function CreatePopup() As Control
            Dim day = If(TypeOf EditValue Is Date, CDate(EditValue).Date, Date.Today)
            Dim times = Enumerable.Range(0, 48).Select(Function(i) day.AddMinutes(30 * i)).ToList()
            Dim current = If(TypeOf EditValue Is Date, times.FindLastIndex(Function(t) t <= CDate(EditValue)), -1)
            Return CreateList(Nothing, times.Select(Function(t) {Properties.GetDisplayText(t)}).ToList(), Nothing, current,
                              Sub(i) EditValue = times(i))
        End Function
    End Class

    ''' <summary>Text with a drop-down of Properties.Items; EditValue is the chosen item (or the typed text).</summary>
    Public Class ComboBoxEdit
        Inherits PopupBaseEdit
        Private _lastIndex As Integer = -1
        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            MyBase.New(New RepositoryItemComboBox)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return CType(MyBase.Properties, RepositoryItemComboBox)
            End Get
        End Property

        Protected Overrides ReadOnly Property TextEditable As Boolean
            Get
                Return Properties.TextEditStyle <> TextEditStyles.DisableTextEditor
            End Get
        End Property

        Protected Overrides ReadOnly Property CommitsWhileTyping As Boolean
            Get
                Return True
            End Get
        End Property

        Public Property SelectedItem As Object
            Get
                Return EditValue
            End Get
            Set(value As Object)
                EditValue = value
            End Set
        End Property

        ''' <summary>Index in Items of EditValue (matched by the item itself or its text), or -1.</summary>
        Public Property SelectedIndex As Integer
            Get
                Dim v = EditValue
                If v Is Nothing Then Return -1
                For i = 0 To Properties.Items.Count - 1
                    Dim item = Properties.Items(i)
                    If Equals(item, v) OrElse (item IsNot Nothing AndAlso item.ToString() = v.ToString()) Then Return i
                Next
                Return -1
            End Get
            Set(value As Integer)
                EditValue = If(value >= 0 AndAlso value < Properties.Items.Count, Properties.Items(value), Nothing)
            End Set
        End Property

        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            MyBase.OnEditValueChanged(e)
            Dim i = SelectedIndex
            If i <> _lastIndex Then _lastIndex = i : RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Function CreatePopup() As Control
            Dim items = Properties.Items.ToList()
            Return CreateList(Nothing, items.Select(Function(x) {If(x?.ToString(), "")}).ToList(), Nothing, SelectedIndex,
                              Sub(i) EditValue = items(i))
        End Function
    End Class

    ''' <summary>Chooses one of Properties.Items; EditValue is the item's Value, the text its Description with its image.</summary>
    Public Class ImageComboBoxEdit
        Inherits PopupBaseEdit
        Private _lastIndex As Integer = -1
        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            MyBase.New(New RepositoryItemImageComboBox)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemImageComboBox
            Get
                Return CType(MyBase.Properties, RepositoryItemImageComboBox)
            End Get
        End Property

        Protected Overrides ReadOnly Property TextEditable As Boolean
            Get
                Return False
            End Get
        End Property

        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            MyBase.OnEditValueChanged(e)
            Dim i = Properties.Items.IndexOfValue(EditValue)
            If i <> _lastIndex Then _lastIndex = i : RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Function CreatePopup() As Control
            Dim items = Properties.Items.ToList()
            Return CreateList(Nothing, items.Select(Function(x) {x.Description}).ToList(),
                              items.Select(Function(x) Properties.ImageAt(x.ImageIndex)).ToList(),
                              Properties.Items.IndexOfValue(EditValue), Sub(i) EditValue = items(i).Value)
        End Function
    End Class

    ''' <summary>Chooses a row of Properties.DataSource: EditValue is its ValueMember, the text its DisplayMember.</summary>
    Public Class LookUpEdit
        Inherits PopupBaseEdit

        Public Sub New()
            MyBase.New(New RepositoryItemLookUpEdit)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemLookUpEdit)
            End Get
        End Property

        ''' <summary>
        ''' Typing is never allowed in this stub, whatever Properties.TextEditStyle says.
        ''' DevExpress's LookUpEdit, by default, lets the user type in the box to find a row.
        ''' </summary>
        Protected Overrides ReadOnly Property TextEditable As Boolean
            Get
                Return False
            End Get
        End Property

        Protected Overrides Function ParseText(text As String) As Object
            Return If(text = "", Nothing, EditValue)
        End Function

        Protected Overrides Function CreatePopup() As Control
            Dim rows = Properties.Rows().Cast(Of Object)().ToList()
            Dim cols = Properties.Columns.Where(Function(c) c.Visible).ToList()
            Dim lines = rows.Select(Function(r) If(cols.Count = 0, {Properties.RowText(r)},
                cols.Select(Function(c) CellText(RepositoryItem.FieldOf(r, c.FieldName), c)).ToArray())).ToList()
            Return CreateList(If(cols.Count = 0, Nothing, cols.Select(Function(c) c.Caption).ToArray()), lines, Nothing,
                              Properties.IndexOfValue(EditValue), Sub(i) EditValue = Properties.RowValue(rows(i)),
                              Properties.DropDownRows)
        End Function

        Private Shared Function CellText(value As Object, column As LookUpColumnInfo) As String
            Return New FormatInfo With {.FormatType = column.FormatType, .FormatString = column.FormatString}.GetDisplayText(value)
        End Function
    End Class

    ''' <summary>A check box; EditValue is Checked, the caption Properties.Caption.</summary>
    Public Class CheckEdit
        Inherits BaseEdit
        Private ReadOnly _check As New CheckBox With {.Dock = DockStyle.Fill}

        Public Sub New()
            MyBase.New(New RepositoryItemCheckEdit)
            Size = New Size(75, 20)
            Controls.Add(_check)
            EditValue = False
            AddHandler _check.CheckedChanged, Sub() EditValue = _check.Checked
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemCheckEdit)
            End Get
        End Property

        Public Property Checked As Boolean
            Get
                Return _check.Checked
            End Get
            Set(value As Boolean)
                EditValue = value
            End Set
        End Property

        Protected Overrides Function ConvertValue(value As Object) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return False
            Dim b As Boolean
            Return If(Boolean.TryParse(value.ToString(), b), b, value.ToString() <> "0" AndAlso value.ToString() <> "")
        End Function

        Protected Overrides Sub UpdateDisplay()
            _check.Checked = CBool(EditValue)
            _check.Text = Properties.Caption
            _check.Enabled = Not Properties.ReadOnly
        End Sub

        Protected Overrides ReadOnly Property AppearanceTarget As Control
            Get
                Return _check
            End Get
        End Property

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            _check.Focus()
        End Sub
    End Class

    ''' <summary>An on/off switch: IsOn is EditValue; Toggled is raised on every change.</summary>
    Public Class ToggleSwitch
        Inherits BaseEdit
        Private ReadOnly _switch As New CheckBox With {.Dock = DockStyle.Fill}
        Public Event Toggled As EventHandler

        Public Sub New()
            MyBase.New(New RepositoryItemToggleSwitch)
            Size = New Size(95, 24)
            Controls.Add(_switch)
            EditValue = False
            AddHandler _switch.CheckedChanged, Sub() EditValue = _switch.Checked
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemToggleSwitch
            Get
                Return CType(MyBase.Properties, RepositoryItemToggleSwitch)
            End Get
        End Property

        Public Property IsOn As Boolean
            Get
                Return CBool(EditValue)
            End Get
            Set(value As Boolean)
                EditValue = value
            End Set
        End Property

        Protected Overrides Function ConvertValue(value As Object) As Object
            Return value IsNot Nothing AndAlso Not TypeOf value Is DBNull AndAlso CBool(value)
        End Function

        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            MyBase.OnEditValueChanged(e)
            RaiseEvent Toggled(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub UpdateDisplay()
            _switch.Checked = IsOn
            _switch.Text = If(IsOn, Properties.OnText, Properties.OffText)
        End Sub

        Protected Overrides ReadOnly Property AppearanceTarget As Control
            Get
                Return _switch
            End Get
        End Property
    End Class

    ''' <summary>Radio buttons for Properties.Items; EditValue is the checked item's Value.</summary>
    Public Class RadioGroup
        Inherits BaseEdit
        Private ReadOnly _radios As New List(Of RadioButton)
        Private _count As Integer = -1

        Public Sub New()
            MyBase.New(New RepositoryItemRadioGroup)
            Size = New Size(100, 96)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return CType(MyBase.Properties, RepositoryItemRadioGroup)
            End Get
        End Property

        Protected Overrides Sub UpdateDisplay()
            If _count <> Properties.Items.Count Then
                For Each r In _radios
                    r.Dispose()
                Next
                _radios.Clear()
                For Each item In Properties.Items
                    Dim value = item.Value
                    Dim r As New RadioButton With {.Text = item.Description, .AutoCheck = True}
                    AddHandler r.CheckedChanged, Sub() If r.Checked Then EditValue = value
                    _radios.Add(r)
                    Controls.Add(r)
                Next
                _count = Properties.Items.Count
                PerformLayout()
            End If
            For i = 0 To _radios.Count - 1
                _radios(i).Checked = RepositoryItem.SameValue(Properties.Items(i).Value, EditValue)
            Next
        End Sub

        ''' <summary>Items side by side in a wide control, else one under another.</summary>
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If _radios.Count = 0 Then Return
            Dim r = ClientRectangle
            r.Inflate(-4, -2)
            Dim across = r.Width > r.Height * 2
            For i = 0 To _radios.Count - 1
                If across Then
                    Dim w = r.Width \ _radios.Count
                    _radios(i).Bounds = New Rectangle(r.X + i * w, r.Y, w, r.Height)
                Else
                    Dim h = r.Height \ _radios.Count
                    _radios(i).Bounds = New Rectangle(r.X, r.Y + i * h, r.Width, h)
                End If
            Next
        End Sub
    End Class

    ''' <summary>Shows an image; EditValue is an Image or the bytes of one.</summary>
    Public Class PictureEdit
        Inherits BaseEdit
        Private ReadOnly _picture As New PictureBox With {.Dock = DockStyle.Fill}

        Public Sub New()
            MyBase.New(New RepositoryItemPictureEdit)
            Size = New Size(100, 96)
            Controls.Add(_picture)
            ' This stub's context menu offers only Load, and it shows nothing while ReadOnly is
            ' set. DevExpress's PictureEdit menu also offers Cut, Copy, Paste, Delete and Save.
            _picture.ContextMenuStrip = New ContextMenuStrip
            AddHandler _picture.ContextMenuStrip.Opening, Sub(s, e) e.Cancel = Properties.ReadOnly
            ' The file dialog opens once the menu has closed and given the keyboard back.
            _picture.ContextMenuStrip.Items.Add("Load...", Nothing, Sub() BeginInvoke(New MethodInvoker(AddressOf LoadImage)))
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemPictureEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemPictureEdit)
            End Get
        End Property

        Public Property Image As Image
            Get
                Return _picture.Image
            End Get
            Set(value As Image)
                EditValue = value
            End Set
        End Property

        ''' <summary>The context menu's Load: the picture chosen in a file dialog becomes EditValue.</summary>
        Private Sub LoadImage()
            Using dialog As New OpenFileDialog With {.Filter = "Images|*.png;*.jpg;*.jpeg;*.bmp;*.gif|All files|*.*"}
                If dialog.ShowDialog(FindForm()) <> DialogResult.OK Then Return
                EditValue = System.Drawing.Image.FromStream(New MemoryStream(File.ReadAllBytes(dialog.FileName)))
            End Using
        End Sub

        Protected Overrides Sub UpdateDisplay()
            Dim bytes = TryCast(EditValue, Byte())
            If bytes IsNot Nothing AndAlso bytes.Length > 0 Then
                Try
                    _picture.Image = System.Drawing.Image.FromStream(New MemoryStream(bytes))
                Catch ex As ArgumentException
                    _picture.Image = Nothing
                End Try
            Else
                _picture.Image = TryCast(EditValue, Image)
            End If
            Dim img = _picture.Image
            ' Only Squeeze is honoured in this stub. Any other SizeMode shows the image unscaled
            ' at the top left. DevExpress stretches or zooms the picture for its Stretch and Zoom
            ' modes.
            _picture.SizeMode = If(Properties.SizeMode = PictureSizeMode.Squeeze AndAlso img IsNot Nothing AndAlso
                                   (img.Width > Width OrElse img.Height > Height), PictureBoxSizeMode.Zoom,
                                   If(Properties.SizeMode = PictureSizeMode.Squeeze, PictureBoxSizeMode.CenterImage, PictureBoxSizeMode.Normal))
            _picture.BorderStyle = If(Properties.BorderStyle = BorderStyles.NoBorder, BorderStyle.None, BorderStyle.FixedSingle)
        End Sub

        Protected Overrides ReadOnly Property AppearanceTarget As Control
            Get
                Return _picture
            End Get
        End Property
    End Class

End Namespace
