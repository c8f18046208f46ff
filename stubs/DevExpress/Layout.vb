' Stand-in for DevExpress WinForms (not DevExpress code): DevExpress.XtraLayout, a layout control on plain WinForms
' that places each item's control at the item's place, right of the item's caption.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraLayout

    Public MustInherit Class BaseLayoutItem
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String
        Public Property Text As String
        Public Property Location As Point
        Public Property Size As Size

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LayoutControlItem
        Inherits BaseLayoutItem

        Public Property Control As Control
        Public Property TextSize As Size
    End Class

    Public Class LayoutControlGroup
        Inherits BaseLayoutItem

        Public ReadOnly Property Items As New List(Of BaseLayoutItem)
        Public ReadOnly Property AppearanceItemCaption As New AppearanceObject
        Public Property EnableIndentsWithoutBorders As DefaultBoolean
        Public Property GroupBordersVisible As Boolean = True
        Public Property TextVisible As Boolean = True
    End Class

    ''' <summary>Places the Root group's items (design coordinates inside a 10 px margin); items on the right and
    ''' bottom edges take up the difference between the control's size and the group's design size.</summary>
    Public Class LayoutControl
        Inherits Control
        Implements ISupportInitialize
        Private Const Indent As Integer = 10, CaptionGap As Integer = 4
        Private _root As LayoutControlGroup

        Public Sub New()
            ResizeRedraw = True
        End Sub

        Public Property Root As LayoutControlGroup
            Get
                Return _root
            End Get
            Set(value As LayoutControlGroup)
                _root = value
                PerformLayout()
            End Set
        End Property

        Private ReadOnly Property LayoutItems As List(Of LayoutControlItem)
            Get
                If _root Is Nothing Then Return New List(Of LayoutControlItem)
                ' Only LayoutControlItems placed directly in Root are laid out and captioned here,
                ' and nested LayoutControlGroups in Items are skipped. DevExpress arranges the
                ' items of nested groups as well.
                Return _root.Items.OfType(Of LayoutControlItem)().ToList()
            End Get
        End Property

        Private Function ItemBounds(item As LayoutControlItem, items As List(Of LayoutControlItem)) As Rectangle
            Dim r As New Rectangle(item.Location, item.Size)
            ' Only items whose right or bottom edge lies on the outermost edge grow with the
            ' control, and they grow by the whole size difference, not by DevExpress's size
            ' constraints.
            If r.Right = items.Max(Function(i) i.Location.X + i.Size.Width) Then r.Width += ClientSize.Width - _root.Size.Width
            If r.Bottom = items.Max(Function(i) i.Location.Y + i.Size.Height) Then r.Height += ClientSize.Height - _root.Size.Height
            r.Offset(Indent, Indent)
            Return r
        End Function

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim items = LayoutItems
            For Each item In items.Where(Function(i) i.Control IsNot Nothing)
                Dim r = ItemBounds(item, items)
                Dim left = r.X + item.TextSize.Width + CaptionGap
                item.Control.SetBounds(left, r.Y + 2, Math.Max(0, r.Right - left), Math.Max(0, r.Height - 4))
            Next
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim items = LayoutItems
            If items.Count = 0 Then Return
            Dim look = _root.AppearanceItemCaption
            Dim captionFont = If(look.Options.UseFont AndAlso look.Font IsNot Nothing, look.Font, Font)
            Dim captionColor = If(look.Options.UseForeColor, look.ForeColor, ForeColor)
            For Each item In items
                Dim r = ItemBounds(item, items)
                TextRenderer.DrawText(e.Graphics, item.Text, captionFont, New Rectangle(r.X, r.Y + 2, item.TextSize.Width, 20), captionColor,
                                      TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            PerformLayout()
            Invalidate()
        End Sub
    End Class

End Namespace
