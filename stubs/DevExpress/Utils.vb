' Stand-in for DevExpress WinForms (not DevExpress code): DevExpress.Utils (appearance, formats, images, tooltips,
' enums), DevExpress.LookAndFeel and DevExpress.XtraSplashScreen, written on plain WinForms.
Imports System.ComponentModel

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum

    Public Enum Trimming
        [Default]
        EllipsisCharacter
    End Enum

    Public Enum GroupStyle
        [Default]
        Title
        Light
        Card
    End Enum

    Public Enum GroupElementLocation
        [Default]
        AfterText
    End Enum

    Public Enum ToolTipAnchor
        [Default]
    End Enum

    ''' <summary>Raised-on-change base of the small option bags, so the owning control can repaint.</summary>
    Public MustInherit Class OptionsBase
        Friend Event Changed As EventHandler

        Protected Sub SetField(Of T)(ByRef field As T, value As T)
            If Equals(field, value) Then Return
            field = value
            OnChanged()
        End Sub

        Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>Which appearance settings are meant to be used (kept for the designer; set values apply anyway).</summary>
    Public Class AppearanceOptions
        ''' <summary>
        ''' In this stub, setting a colour or font on an AppearanceObject leaves these flags False,
        ''' unlike DevExpress, where assigning the value also turns its Use flag on; code that tests
        ''' a flag, such as the tab control's EndInit, ignores a value set without also setting the
        ''' flag.
        ''' </summary>
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseTextOptions As Boolean
        Public Property UseImage As Boolean
    End Class

    Public Class TextOptions
        Inherits OptionsBase
        Private _h As HorzAlignment, _v As VertAlignment, _wrap As WordWrap, _trim As Trimming

        Public Property HAlignment As HorzAlignment
            Get
                Return _h
            End Get
            Set(value As HorzAlignment)
                SetField(_h, value)
            End Set
        End Property

        Public Property VAlignment As VertAlignment
            Get
                Return _v
            End Get
            Set(value As VertAlignment)
                SetField(_v, value)
            End Set
        End Property

        Public Property WordWrap As WordWrap
            Get
                Return _wrap
            End Get
            Set(value As WordWrap)
                SetField(_wrap, value)
            End Set
        End Property

        Public Property Trimming As Trimming
            Get
                Return _trim
            End Get
            Set(value As Trimming)
                SetField(_trim, value)
            End Set
        End Property

        ''' <summary>The alignment as a WinForms ContentAlignment (Default = top/middle left by <paramref name="vDefault"/>).</summary>
        Friend Function ToContentAlignment(vDefault As VertAlignment) As ContentAlignment
            Dim v = If(_v = VertAlignment.Default, vDefault, _v)
            Dim col = If(_h = HorzAlignment.Center, 1, If(_h = HorzAlignment.Far, 2, 0))
            Dim row = If(v = VertAlignment.Center, 1, If(v = VertAlignment.Bottom, 2, 0))
            Return CType(1 << (row * 4 + col), ContentAlignment)
        End Function
    End Class

    ''' <summary>Colours, font and text layout of a visual element (an empty colour or Nothing font means the default).</summary>
    Public Class AppearanceObject
        Inherits OptionsBase
        Private _font As Font, _fore, _back, _back2, _border As Color

        Public Sub New()
            AddHandler TextOptions.Changed, Sub() OnChanged()
        End Sub

        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                SetField(_font, value)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(value As Color)
                SetField(_fore, value)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(value As Color)
                SetField(_back, value)
            End Set
        End Property

        Public Property BackColor2 As Color
            Get
                Return _back2
            End Get
            Set(value As Color)
                SetField(_back2, value)
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _border
            End Get
            Set(value As Color)
                SetField(_border, value)
            End Set
        End Property

        Public Sub Assign(other As AppearanceObject)
            If other Is Nothing Then Return
            _font = other.Font : _fore = other.ForeColor : _back = other.BackColor
            _back2 = other.BackColor2 : _border = other.BorderColor
            With Options
                .UseFont = other.Options.UseFont : .UseForeColor = other.Options.UseForeColor
                .UseBackColor = other.Options.UseBackColor : .UseBorderColor = other.Options.UseBorderColor
                .UseTextOptions = other.Options.UseTextOptions : .UseImage = other.Options.UseImage
            End With
            With TextOptions
                .HAlignment = other.TextOptions.HAlignment : .VAlignment = other.TextOptions.VAlignment
                .WordWrap = other.TextOptions.WordWrap : .Trimming = other.TextOptions.Trimming
            End With
            OnChanged()
        End Sub

        ''' <summary>Copies the colours and font that are set onto a WinForms control.</summary>
        Friend Sub ApplyTo(c As Control)
            If _font IsNot Nothing Then c.Font = _font
            If Not _fore.IsEmpty Then c.ForeColor = _fore
            If _back.IsEmpty Then Return
            Try
                c.BackColor = _back
            Catch ex As ArgumentException
                ' A control without see-through support (a TextBox) keeps its own colour for a transparent one.
            End Try
        End Sub
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    ''' <summary>How a value becomes text: FormatString is a .NET format ("n2", "dd.MM.yyyy") or a composite ("{0:n2}").</summary>
    Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""

        Public Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            Dim fmt = If(FormatString, "")
            If fmt = "" OrElse FormatType = FormatType.None Then Return value.ToString()
            Try
                If fmt.Contains("{0") Then Return String.Format(fmt, value)
                Dim f = TryCast(value, IFormattable)
                If f IsNot Nothing Then Return f.ToString(fmt, Nothing)
            Catch ex As FormatException
            End Try
            Return value.ToString()
        End Function
    End Class

    Public Class KeyShortcut
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As Keys
    End Class

    ''' <summary>Image slots of a control (which slots a control shows depends on the control).</summary>
    Public Class ImageOptions
        Inherits OptionsBase
        Private _image, _large As Image

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                SetField(_image, value)
            End Set
        End Property

        Public Property LargeImage As Image
            Get
                Return _large
            End Get
            Set(value As Image)
                SetField(_large, value)
            End Set
        End Property

        Public Property Alignment As ContentAlignment
        Public Property ImageToTextAlignment As DevExpress.XtraEditors.ImageAlignToText
    End Class

    Public MustInherit Class BaseToolTipItem
        Public Property Text As String
    End Class

    Public Class ToolTipItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipTitleItem
        Inherits BaseToolTipItem
    End Class

    Public Class SuperToolTip
        Public ReadOnly Property Items As New List(Of BaseToolTipItem)
    End Class

    Public Class ImageCollectionStreamer
    End Class

    ''' <summary>An ordered list of images; consumers draw image N at ImageSize.</summary>
    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public Property ImageSize As New Size(16, 16)
        ''' <summary>
        ''' Setting ImageStream loads no images in this stub, unlike DevExpress, which fills Images
        ''' from the serialized stream; images come only from AddImage or direct use of Images.
        ''' </summary>
        Public Property ImageStream As ImageCollectionStreamer
        Public ReadOnly Property Images As New ImageItems

        Public Sub AddImage(image As Image)
            Images.Add(image)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Class ImageItems
            Inherits List(Of Image)
            Private ReadOnly _keys As New Dictionary(Of Integer, String)

            ''' <summary>Names image <paramref name="index"/>; tolerated before the image exists.</summary>
            Public Sub SetKeyName(index As Integer, name As String)
                _keys(index) = name
            End Sub
        End Class
    End Class

    ''' <summary>Event data of a DPI change (declared here because Mono's WinForms lacks its own).</summary>
    Public Class DpiChangedEventArgs
        Inherits EventArgs
    End Class

End Namespace

Namespace DevExpress.Utils.Behaviors

    Public Class BehaviorManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    Public NotInheritable Class DXSkinColors
        Private Sub New()
        End Sub

        Public NotInheritable Class ForeColors
            Private Sub New()
            End Sub

            ''' <summary>
            ''' These colours are fixed in this stub, unlike DevExpress, where they follow the
            ''' active skin.
            ''' </summary>
            Public Shared ReadOnly Property Question As Color = Color.FromArgb(0, 114, 198)
            Public Shared ReadOnly Property WindowText As Color = SystemColors.WindowText
            Public Shared ReadOnly Property ControlText As Color = SystemColors.ControlText
            Public Shared ReadOnly Property Information As Color = Color.FromArgb(40, 140, 60)
            Public Shared ReadOnly Property Critical As Color = Color.FromArgb(210, 40, 40)
        End Class
    End Class

End Namespace

Namespace DevExpress.XtraSplashScreen

    ''' <summary>Shows one small non-modal "please wait" window at a time, centred over its owner.</summary>
    Public NotInheritable Class SplashScreenManager
        Private Shared _wait As Form

        Private Sub New()
        End Sub

        ''' <summary>
        ''' fadeIn and fadeOut are ignored here, and the wait form opens and closes at once on the
        ''' calling thread, unlike DevExpress, which can fade it in and out and runs it on its own
        ''' thread.
        ''' </summary>
        Public Shared Sub ShowDefaultWaitForm(owner As Form, fadeIn As Boolean, fadeOut As Boolean, caption As String, description As String)
            CloseDefaultWaitForm()
            Try
                Dim f As New Form With {.FormBorderStyle = FormBorderStyle.FixedSingle, .ControlBox = False, .ShowInTaskbar = False,
                    .StartPosition = FormStartPosition.Manual, .Size = New Size(260, 90), .Text = ""}
                f.Controls.Add(New Label With {.Text = description, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
                f.Controls.Add(New Label With {.Text = caption, .Dock = DockStyle.Top, .Height = 28,
                    .Font = New Font(f.Font, FontStyle.Bold), .TextAlign = ContentAlignment.MiddleCenter})
                Dim shown = owner IsNot Nothing AndAlso owner.Visible
                Dim area = If(shown, owner.Bounds, Screen.PrimaryScreen.WorkingArea)
                f.Location = New Point(area.X + (area.Width - f.Width) \ 2, area.Y + (area.Height - f.Height) \ 2)
                If shown Then f.Show(owner) Else f.Show()
                f.Refresh()
                _wait = f
            Catch ex As Exception
                ' No display: nothing to show.
            End Try
        End Sub

        Public Shared Sub CloseDefaultWaitForm()
            Dim f = _wait
            _wait = Nothing
            If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Close() : f.Dispose()
        End Sub
    End Class

End Namespace
