' Stand-in for DevExpress WinForms (not DevExpress code): labels, buttons and containers of DevExpress.XtraEditors
' (LabelControl, SimpleButton, CheckButton, SeparatorControl, PanelControl, GroupControl with header buttons,
' SplitContainerControl) and the small types they take (ButtonPanel, ButtonsPanelControl, Docking2010, TableLayout).
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors.ButtonPanel
Imports DevExpress.XtraEditors.ButtonsPanelControl
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraBars.Docking2010

    Public Enum ButtonStyle
        PushButton
    End Enum

    Public Class BaseButtonEventArgs
        Inherits EventArgs

        Public Sub New(button As IBaseButton)
            Me.Button = button
        End Sub

        Public ReadOnly Property Button As IBaseButton
    End Class

    Public Delegate Sub BaseButtonEventHandler(sender As Object, e As BaseButtonEventArgs)

End Namespace

Namespace DevExpress.XtraEditors.ButtonPanel

    Public Interface IBaseButton
        ReadOnly Property Properties As BaseButtonProperties
    End Interface

    Public Class BaseButtonProperties
        Public Property Caption As String
        Public Property UseCaption As Boolean = True
        Public Property ImageOptions As ButtonImageOptions
        Public Property Style As ButtonStyle
        Public Property ToolTip As String
        Public Property VisibleIndex As Integer
        Public Property Enabled As Boolean = True
        Public Property SuperTip As SuperToolTip
        Public Property UseImage As Boolean = True
        Public Property Checked As Boolean
        Public Property Visible As Boolean = True
        Public Property Tag As Object
        Public Property GroupIndex As Integer
    End Class

End Namespace

Namespace DevExpress.XtraEditors.ButtonsPanelControl

    Public Class ButtonImageOptions
        Inherits ImageOptions
    End Class

    Public Class GroupBoxButton
        Implements IBaseButton

        Public Sub New(caption As String, useCaption As Boolean, imageOptions As ButtonImageOptions, style As ButtonStyle,
                       toolTip As String, visibleIndex As Integer, enabled As Boolean, superTip As SuperToolTip, useImage As Boolean,
                       checked As Boolean, visible As Boolean, tag As Object, groupIndex As Integer)
            Properties = New BaseButtonProperties With {.Caption = caption, .UseCaption = useCaption, .ImageOptions = imageOptions,
                .Style = style, .ToolTip = toolTip, .VisibleIndex = visibleIndex, .Enabled = enabled, .SuperTip = superTip,
                .UseImage = useImage, .Checked = checked, .Visible = visible, .Tag = tag, .GroupIndex = groupIndex}
        End Sub

        Public ReadOnly Property Properties As BaseButtonProperties Implements IBaseButton.Properties
    End Class

End Namespace

Namespace DevExpress.XtraEditors.TableLayout

    Public Class TableDefinitionLength
        Public Property Value As Double
    End Class

    Public Class TableColumnDefinition
        Public ReadOnly Property Length As New TableDefinitionLength
    End Class

    Public Class TableRowDefinition
        Public ReadOnly Property Length As New TableDefinitionLength
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>A Label that takes its font, colours and alignment from Appearance and shows ImageOptions.Image beside the text.</summary>
    Public Class LabelControl
        Inherits Label
        Private _sizeMode As LabelAutoSizeMode

        Public Sub New()
            AutoSize = True
            AddHandler Appearance.Changed, Sub() ApplyLook()
            AddHandler ImageOptions.Changed, Sub() ApplyLook()
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property ImageOptions As New ImageOptions
        ''' <summary>
        ''' ToolTip and SuperTip are never shown and LineLocation draws no line in this stub, unlike
        ''' DevExpress, which shows the tooltip on hover and draws the line.
        ''' </summary>
        Public Property ImageAlignToText As ImageAlignToText
        Public Property LineLocation As LineLocation
        Public Property SuperTip As SuperToolTip
        Public Property ToolTip As String

        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _sizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                _sizeMode = value
                AutoSize = value = LabelAutoSizeMode.Default
                FitHeight()
            End Set
        End Property

        Private Sub ApplyLook()
            Appearance.ApplyTo(Me)
            TextAlign = Appearance.TextOptions.ToContentAlignment(VertAlignment.Center)
            AutoEllipsis = Appearance.TextOptions.Trimming = Trimming.EllipsisCharacter
            Dim img = ImageOptions.Image
            Padding = If(img Is Nothing, Padding.Empty,
                         If(ImageAlignToText = ImageAlignToText.TopCenter, New Padding(0, img.Height + 2, 0, 0), New Padding(img.Width + 3, 0, 0, 0)))
            FitHeight()
            Invalidate()
        End Sub

        ''' <summary>With AutoSizeMode Vertical the height follows the wrapped text.</summary>
        Private Sub FitHeight()
            If _sizeMode = LabelAutoSizeMode.Vertical AndAlso Width > 0 Then Height = GetPreferredSize(New Size(Width, 0)).Height
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            FitHeight()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim img = ImageOptions.Image
            If img Is Nothing Then Return
            If ImageAlignToText = ImageAlignToText.TopCenter Then
                e.Graphics.DrawImage(img, (Width - img.Width) \ 2, 0, img.Width, img.Height)
            Else
                e.Graphics.DrawImage(img, 0, (Height - img.Height) \ 2, img.Width, img.Height)
            End If
        End Sub
    End Class

    ''' <summary>A Button (so it can be a form's Accept/CancelButton) with its image from ImageOptions.</summary>
    Public Class SimpleButton
        Inherits Button

        Public Sub New()
            AddHandler ImageOptions.Changed, Sub() ApplyImage()
        End Sub

        Public ReadOnly Property ImageOptions As New ImageOptions
        ''' <summary>
        ''' ButtonStyle is stored but has no effect on the border in this stub.
        ''' </summary>
        Public Property ButtonStyle As BorderStyles

        Private Sub ApplyImage()
            Image = ImageOptions.Image
            If ImageOptions.ImageToTextAlignment = ImageAlignToText.TopCenter Then
                ImageAlign = ContentAlignment.TopCenter : TextImageRelation = TextImageRelation.ImageAboveText
            Else
                ImageAlign = ContentAlignment.MiddleLeft : TextImageRelation = TextImageRelation.ImageBeforeText
            End If
        End Sub
    End Class

    ''' <summary>A SimpleButton that stays pressed (Checked) until clicked again.</summary>
    Public Class CheckButton
        Inherits SimpleButton
        Private _checked As Boolean

        ''' <summary>
        ''' There is no CheckedChanged event and no GroupIndex grouping in this stub, unlike the
        ''' DevExpress CheckButton, which raises CheckedChanged.
        ''' </summary>
        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                _checked = value
                FlatStyle = If(value, FlatStyle.Flat, FlatStyle.Standard)
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            Checked = Not Checked
            MyBase.OnClick(e)
        End Sub
    End Class

    ''' <summary>A horizontal line across the middle.</summary>
    Public Class SeparatorControl
        Inherits Control
        Implements ISupportInitialize

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            SetStyle(ControlStyles.Selectable, False)
            BackColor = Color.Transparent
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim y = Height \ 2
            e.Graphics.DrawLine(SystemPens.ControlDark, Padding.Left, y, Width - Padding.Right - 1, y)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A Panel whose border is a DevExpress BorderStyles.</summary>
    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Private _border As BorderStyles

        Public Sub New()
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End Sub

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return _border
            End Get
            Set(value As BorderStyles)
                _border = value
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None,
                                        If(value = BorderStyles.Style3D, System.Windows.Forms.BorderStyle.Fixed3D, System.Windows.Forms.BorderStyle.FixedSingle))
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A panel with a caption bar (Text, CaptionImageOptions.Image) whose CustomHeaderButtons raise CustomButtonClick.</summary>
    Public Class GroupControl
        Inherits PanelControl
        Private ReadOnly _headerButtons As New List(Of Button)
        Private _showCaption As Boolean = True

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
            AddHandler CustomHeaderButtons.Changed, Sub() RebuildHeaderButtons()
            AddHandler AppearanceCaption.Changed, Sub() Relayout()
            AddHandler CaptionImageOptions.Changed, Sub() Invalidate()
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Public ReadOnly Property CaptionImageOptions As New ImageOptions
        Public ReadOnly Property CustomHeaderButtons As New EditorCollection(Of IBaseButton)
        ''' <summary>
        ''' CustomHeaderButtonsLocation, ContentImageAlignment, GroupStyle and Images are ignored in
        ''' this stub. Header buttons always sit right after the caption text.
        ''' </summary>
        Public Property CustomHeaderButtonsLocation As GroupElementLocation
        Public Property ContentImageAlignment As ContentAlignment
        Public Property GroupStyle As GroupStyle
        Public Property Images As Object
        Public Event CustomButtonClick As BaseButtonEventHandler

        Public Property ShowCaption As Boolean
            Get
                Return _showCaption
            End Get
            Set(value As Boolean)
                _showCaption = value
                Relayout()
            End Set
        End Property

        Private ReadOnly Property CaptionFont As Font
            Get
                Return If(AppearanceCaption.Font, Font)
            End Get
        End Property

        Private ReadOnly Property HeaderHeight As Integer
            Get
                Return If(_showCaption, Math.Max(CaptionFont.Height + 8, 22), 0)
            End Get
        End Property

        ''' <summary>Children dock below the caption bar.</summary>
        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Dim r = MyBase.DisplayRectangle
                Dim h = HeaderHeight
                Return New Rectangle(r.X, r.Y + h, r.Width, Math.Max(0, r.Height - h))
            End Get
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Relayout()
        End Sub

        Private Sub Relayout()
            PerformLayout()
            Invalidate()
        End Sub

        Private Sub RebuildHeaderButtons()
            For Each b In _headerButtons
                b.Dispose()
            Next
            _headerButtons.Clear()
            For Each hb In CustomHeaderButtons
                ' Each button's ToolTip, Style and Checked are ignored in this stub, and changing
                ' a button's Properties after it is added rebuilds nothing. DevExpress shows the
                ' tooltip on hover.
                Dim p = hb.Properties
                If Not p.Visible Then Continue For
                Dim img = If(p.UseImage, p.ImageOptions?.Image, Nothing)
                Dim b As New Button With {.FlatStyle = FlatStyle.Flat, .TabStop = False, .Enabled = p.Enabled, .Image = img,
                    .Text = If(p.UseCaption OrElse img Is Nothing, p.Caption, ""), .TextImageRelation = TextImageRelation.ImageBeforeText,
                    .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .Padding = New Padding(2, 0, 2, 0), .Cursor = Cursors.Hand}
                b.FlatAppearance.BorderSize = 0
                Dim pressed = hb
                AddHandler b.Click, Sub() RaiseEvent CustomButtonClick(Me, New BaseButtonEventArgs(pressed))
                _headerButtons.Add(b)
                Controls.Add(b)
            Next
            PerformLayout()
        End Sub

        Private Function CaptionLeft() As Integer
            Dim img = CaptionImageOptions.Image
            Return 4 + If(img Is Nothing, 0, Math.Min(img.Width, 16) + 4)
        End Function

        ''' <summary>Header buttons sit in the caption bar right after the caption text.</summary>
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim h = HeaderHeight
            Dim x = CaptionLeft() + TextRenderer.MeasureText(Text, CaptionFont).Width + 6
            For Each b In _headerButtons
                b.Visible = h > 0
                b.Height = h - 4
                b.Location = New Point(x, 2)
                x += b.Width + 2
            Next
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim h = HeaderHeight
            If h = 0 Then Return
            Using back As New SolidBrush(ControlPaint.Light(SystemColors.Control))
                e.Graphics.FillRectangle(back, 0, 0, Width, h)
            End Using
            e.Graphics.DrawLine(SystemPens.ControlDark, 0, h - 1, Width, h - 1)
            Dim img = CaptionImageOptions.Image
            If img IsNot Nothing Then e.Graphics.DrawImage(img, 4, (h - Math.Min(img.Height, 16)) \ 2, Math.Min(img.Width, 16), Math.Min(img.Height, 16))
            Dim fore = If(AppearanceCaption.ForeColor.IsEmpty, ForeColor, AppearanceCaption.ForeColor)
            TextRenderer.DrawText(e.Graphics, Text, CaptionFont, New Rectangle(CaptionLeft(), 0, Width, h), fore,
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.SingleLine)
        End Sub
    End Class

    ''' <summary>One side of a SplitContainerControl.</summary>
    Public Class SplitGroupPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Property MinSize As Integer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Two panels side by side (Horizontal) or stacked, with a draggable splitter; SplitterPosition is the size
    ''' of the fixed panel (Panel2 when FixedPanel = Panel2, else Panel1).</summary>
    Public Class SplitContainerControl
        Inherits Control
        Implements ISupportInitialize
        Private Const Bar As Integer = 5
        Private _horizontal As Boolean = True, _position As Integer = 100
        Private _fixed As SplitFixedPanel, _visibility As SplitPanelVisibility
        Private _dragging As Boolean

        Public Sub New()
            Controls.Add(Panel1)
            Controls.Add(Panel2)
            SetStyle(ControlStyles.Selectable, False)
        End Sub

        Public ReadOnly Property Panel1 As New SplitGroupPanel
        Public ReadOnly Property Panel2 As New SplitGroupPanel
        ''' <summary>
        ''' CollapsePanel is ignored, so no collapse button is shown in this stub.
        ''' </summary>
        Public Property CollapsePanel As SplitCollapsePanel

        Public Property Horizontal As Boolean
            Get
                Return _horizontal
            End Get
            Set(value As Boolean)
                _horizontal = value
                PerformLayout()
            End Set
        End Property

        Public Property FixedPanel As SplitFixedPanel
            Get
                Return _fixed
            End Get
            Set(value As SplitFixedPanel)
                _fixed = value
                PerformLayout()
            End Set
        End Property

        Public Property SplitterPosition As Integer
            Get
                Return _position
            End Get
            Set(value As Integer)
                _position = Math.Max(0, value)
                PerformLayout()
            End Set
        End Property

        Public Property PanelVisibility As SplitPanelVisibility
            Get
                Return _visibility
            End Get
            Set(value As SplitPanelVisibility)
                _visibility = value
                PerformLayout()
            End Set
        End Property

        Private ReadOnly Property Extent As Integer
            Get
                Return If(_horizontal, Width, Height)
            End Get
        End Property

        ''' <summary>Size of Panel1 along the split direction.</summary>
        Private Function FirstSize() As Integer
            Dim size = If(_fixed = SplitFixedPanel.Panel2, Extent - Bar - _position, _position)
            Return Math.Max(Panel1.MinSize, Math.Min(size, Extent - Bar - Panel2.MinSize))
        End Function

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            ' Panel2.Visible reads False on a hidden tab page, whatever it was set to.
            Dim both = _visibility = SplitPanelVisibility.Both
            Panel2.Visible = both
            ' Any value other than Both shows Panel1 alone in this stub, so PanelVisibility Panel2
            ' still shows Panel1. DevExpress instead shows Panel2 alone in that case.
            If Not both Then
                Panel1.Bounds = ClientRectangle
                Return
            End If
            Dim first = Math.Max(0, FirstSize())
            If _horizontal Then
                Panel1.Bounds = New Rectangle(0, 0, first, Height)
                Panel2.Bounds = New Rectangle(first + Bar, 0, Math.Max(0, Width - first - Bar), Height)
            Else
                Panel1.Bounds = New Rectangle(0, 0, Width, first)
                Panel2.Bounds = New Rectangle(0, first + Bar, Width, Math.Max(0, Height - first - Bar))
            End If
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            _dragging = e.Button = MouseButtons.Left AndAlso Panel2.Visible
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Cursor = If(Panel2.Visible, If(_horizontal, Cursors.VSplit, Cursors.HSplit), Cursors.Default)
            If Not _dragging Then Return
            Dim first = If(_horizontal, e.X, e.Y) - Bar \ 2
            SplitterPosition = If(_fixed = SplitFixedPanel.Panel2, Extent - Bar - first, first)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            _dragging = False
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
