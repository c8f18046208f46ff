' Stand-in for DevExpress WinForms (not DevExpress code): DevExpress.XtraTab, a tab control on plain WinForms:
' a ToolStrip of page headers over the selected page; pages can move between tab controls with their controls.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraTab

    Public Class TabPageChangedEventArgs
        Inherits EventArgs

        Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
            Me.PrevPage = prevPage
            Me.Page = page
        End Sub

        Public ReadOnly Property PrevPage As XtraTabPage
        Public ReadOnly Property Page As XtraTabPage
    End Class

    Public Delegate Sub TabPageChangedEventHandler(sender As Object, e As TabPageChangedEventArgs)

    Public Class XtraTabPage
        Inherits Panel
        Friend ReadOnly Header As New ToolStripButton()

        Public Sub New()
            AddHandler Header.Click, Sub() If TypeOf Parent Is XtraTabControl Then DirectCast(Parent, XtraTabControl).SelectedTabPage = Me
            AddHandler ImageOptions.Changed, Sub() Header.Image = ImageOptions.Image
        End Sub

        Public ReadOnly Property ImageOptions As New ImageOptions
        Public Property ShowCloseButton As DefaultBoolean

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Header.Text = Text
        End Sub
    End Class

    Public Class XtraTabPageCollection
        Inherits Collection(Of XtraTabPage)
        Private ReadOnly owner As XtraTabControl

        Friend Sub New(owner As XtraTabControl)
            Me.owner = owner
        End Sub

        Public Sub AddRange(pages As XtraTabPage())
            For Each page In pages
                Add(page)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As XtraTabPage)
            MyBase.InsertItem(index, item)
            owner.PageAdded(item)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim page = Item(index)
            MyBase.RemoveItem(index)
            owner.PageRemoved(page)
        End Sub
    End Class

    Public Class PageAppearance
        Public ReadOnly Property Header As New AppearanceObject
    End Class

    Public Class XtraTabControl
        Inherits Control
        Implements ISupportInitialize
        Private ReadOnly headers As New ToolStrip() With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.None}
        Private _selected, pending As XtraTabPage
        Private _showHeader As DefaultBoolean

        Public Event SelectedPageChanged As TabPageChangedEventHandler

        Public Sub New()
            TabPages = New XtraTabPageCollection(Me)
            Controls.Add(headers)
        End Sub

        Public ReadOnly Property TabPages As XtraTabPageCollection
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearancePage As New PageAppearance
        ''' <summary>
        ''' BorderStyle, BorderStylePage, HeaderAutoFill and ShowHeaderFocus are only stored in this
        ''' stub and change nothing on screen, unlike DevExpress, which draws the chosen borders,
        ''' stretches the headers across the control and shows a focus frame on headers.
        ''' </summary>
        Public Property BorderStyle As BorderStyles
        Public Property BorderStylePage As BorderStyles
        Public Property HeaderAutoFill As DefaultBoolean
        Public Property ShowHeaderFocus As DefaultBoolean

        Public Property ShowTabHeader As DefaultBoolean
            Get
                Return _showHeader
            End Get
            Set(value As DefaultBoolean)
                _showHeader = value
                headers.Visible = value <> DefaultBoolean.False
                PerformLayout()
            End Set
        End Property

        ''' <summary>The shown page; a page not (yet) in TabPages is selected when it is added.</summary>
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return _selected
            End Get
            Set(value As XtraTabPage)
                If value IsNot Nothing AndAlso Not TabPages.Contains(value) Then
                    pending = value
                ElseIf value IsNot _selected Then
                    SelectPage(value)
                End If
            End Set
        End Property

        Private Sub SelectPage(page As XtraTabPage)
            Dim previous = _selected
            _selected = page
            For Each p In TabPages
                p.Visible = p Is page
                p.Header.Checked = p Is page
            Next
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(previous, page))
        End Sub

        Friend Sub PageAdded(page As XtraTabPage)
            page.Visible = False
            Controls.Add(page)
            headers.Items.Add(page.Header)
            If page Is pending OrElse _selected Is Nothing Then SelectPage(page)
            If page Is pending Then pending = Nothing
            PerformLayout()
        End Sub

        Friend Sub PageRemoved(page As XtraTabPage)
            Controls.Remove(page)
            headers.Items.Remove(page.Header)
            If page Is _selected Then SelectPage(TabPages.FirstOrDefault())
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim top = If(_showHeader = DefaultBoolean.False, 0, headers.PreferredSize.Height)
            headers.SetBounds(0, 0, Width, top)
            For Each page In TabPages
                page.SetBounds(0, top, Width, Math.Max(0, Height - top))
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' EndInit here applies only the page header font and fore colour, and only when their Use
        ''' flags are set; the control's own Appearance and the other header values are not applied,
        ''' unlike DevExpress, which paints with them.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If AppearancePage.Header.Options.UseFont Then headers.Font = AppearancePage.Header.Font
            If AppearancePage.Header.Options.UseForeColor Then headers.ForeColor = AppearancePage.Header.ForeColor
        End Sub
    End Class

End Namespace
