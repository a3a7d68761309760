' Stand-in for Telerik UI for WinForms, an outside library that cannot be had here.
' Written from the project's calls, over plain System.Windows.Forms panels and buttons.
Namespace UI
    Public Enum PageViewMode
        Strip
        Backstage
    End Enum

    Public Class RadPageViewPage
        Inherits Panel
        Friend ReadOnly Item As RadPageViewStripItem
        Public Sub New()
            Item = New RadPageViewStripItem(Me)
        End Sub
        ' The page's Text is the caption of its strip button.
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Item.Text = Text
        End Sub
    End Class

    ''' <summary>The button of one page in the strip; its ForeColor is the caption colour.</summary>
    Public Class RadPageViewStripItem
        Inherits Button
        Public ReadOnly Property Page As RadPageViewPage
        Friend Sub New(page As RadPageViewPage)
            Me.Page = page
            FlatStyle = FlatStyle.Flat
            FlatAppearance.BorderSize = 0
            Size = New Size(146, 36)
            TextAlign = ContentAlignment.MiddleLeft
            Font = New Font(Font.FontFamily, 10, FontStyle.Bold)
        End Sub
    End Class

    Public Class RadPageViewElement : End Class

    Public Class RadPageViewBackstageElement
        Inherits RadPageViewElement
        Public ReadOnly Property ItemContainer As New StripViewItemContainer
    End Class

    Public Class StripViewItemContainer
        Public ReadOnly Property ItemLayout As New StripViewItemLayout
    End Class

    Public Class StripViewItemLayout
        ''' <summary>The strip buttons, one per page, in page order.</summary>
        Public ReadOnly Property Children As New List(Of RadPageViewStripItem)
    End Class

    Public Class RadPageView
        Inherits RadControl
        Private ReadOnly strip As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Size = New Size(150, 40), .WrapContents = False, .BackColor = Color.Gainsboro}
        Private ReadOnly stripElement As New RadPageViewElement, backstage As New RadPageViewBackstageElement
        Private mode As PageViewMode, sel As RadPageViewPage
        Public ReadOnly Property Pages As RadItemCollection(Of RadPageViewPage)
        Public Event SelectedPageChanged As EventHandler

        Public Sub New()
            Pages = New RadItemCollection(Of RadPageViewPage)(AddressOf Inserted, AddressOf Cleared)
            Controls.Add(strip)
        End Sub

        Private Sub Inserted(i As Integer, p As RadPageViewPage)
            strip.Controls.Add(p.Item)
            strip.Controls.SetChildIndex(p.Item, i)
            backstage.ItemContainer.ItemLayout.Children.Insert(i, p.Item)
            AddHandler p.Item.Click, Sub() SelectedPage = p
            p.Dock = DockStyle.Fill
            p.Visible = False
            If p.Parent IsNot Me Then Controls.Add(p)
            ' The strip is kept last in Controls so that it is docked before the pages fill the rest.
            strip.SendToBack()
            If sel Is Nothing Then SelectedPage = p
        End Sub

        Private Sub Cleared()
            For Each p In Controls.OfType(Of RadPageViewPage).ToList()
                Controls.Remove(p)
            Next
            strip.Controls.Clear()
            backstage.ItemContainer.ItemLayout.Children.Clear()
            sel = Nothing
        End Sub

        ' A page added with Controls.Add joins Pages as well.
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim p = TryCast(e.Control, RadPageViewPage)
            If p IsNot Nothing AndAlso Not Pages.Contains(p) Then Pages.Add(p)
        End Sub

        ''' <summary>Backstage: page buttons in a vertical strip on the left; Strip: in a row on top.</summary>
        Public Property ViewMode As PageViewMode
            Get
                Return mode
            End Get
            Set(value As PageViewMode)
                mode = value
                strip.Dock = If(value = PageViewMode.Backstage, DockStyle.Left, DockStyle.Top)
                strip.FlowDirection = If(value = PageViewMode.Backstage, FlowDirection.TopDown, FlowDirection.LeftToRight)
            End Set
        End Property

        Public ReadOnly Property ViewElement As RadPageViewElement
            Get
                Return If(mode = PageViewMode.Backstage, backstage, stripElement)
            End Get
        End Property

        Public Property SelectedPage As RadPageViewPage
            Get
                Return sel
            End Get
            Set(value As RadPageViewPage)
                If value Is sel Then Return
                sel = value
                For Each p In Pages
                    p.Visible = p Is value
                    p.Item.BackColor = If(p Is value, SystemColors.Window, strip.BackColor)
                Next
                RaiseEvent SelectedPageChanged(Me, EventArgs.Empty)
            End Set
        End Property
    End Class
End Namespace
