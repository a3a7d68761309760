' Stand-in for Telerik UI for WinForms, an outside library that cannot be had here.
' Written from the project's calls, over plain System.Windows.Forms controls.

Namespace UI.Data
    Public Class PositionChangedEventArgs
        Inherits EventArgs
        Public Property Position As Integer
    End Class
End Namespace

Namespace UI
    Public Class RadListDataItem
        Friend Owner As RadDropDownList
        Private mText As String
        Public Sub New()
        End Sub
        Public Sub New(text As String)
            mText = text
        End Sub
        Public Property Tag As Object
        ''' <summary>A disabled item is drawn grey and cannot be chosen by the user; code may still select it.</summary>
        Public Property Enabled As Boolean = True
        Public Property Text As String
            Get
                Return mText
            End Get
            Set(value As String)
                mText = value
                If Owner IsNot Nothing Then Owner.Box.Invalidate()
            End Set
        End Property
        ''' <summary>Setting True selects the item in its list (the item must be in a list).</summary>
        Public Property Selected As Boolean
            Get
                Return Owner IsNot Nothing AndAlso Owner.SelectedItem Is Me
            End Get
            Set(value As Boolean)
                If value Then Owner.SelectedItem = Me Else If Selected Then Owner.SelectedIndex = -1
            End Set
        End Property
        Public Overrides Function ToString() As String
            Return mText
        End Function
    End Class

    ''' <summary>A ComboBox in DropDownList style, drawn by this class so item texts and disabled items show.</summary>
    Public Class RadDropDownList
        Inherits RadControl
        Friend ReadOnly Box As New ComboBox With {.Dock = DockStyle.Fill, .DropDownStyle = ComboBoxStyle.DropDownList, .DrawMode = DrawMode.OwnerDrawFixed}
        Private last As Integer = -1, byCode As Boolean
        Public ReadOnly Property Items As RadItemCollection(Of RadListDataItem)
        Public Event SelectedIndexChanged(sender As Object, e As Data.PositionChangedEventArgs)

        Public Sub New()
            Items = New RadItemCollection(Of RadListDataItem)(
                Sub(i, it)
                    it.Owner = Me
                    Box.Items.Insert(i, it)
                End Sub,
                Sub()
                    Box.Items.Clear()
                    last = -1
                End Sub)
            Controls.Add(Box)
            Height = Box.Height
            AddHandler Box.DrawItem, Sub(s, e)
                                         e.DrawBackground()
                                         If e.Index < 0 Then Return
                                         Dim it = Items(e.Index)
                                         TextRenderer.DrawText(e.Graphics, it.Text, e.Font, e.Bounds, If(it.Enabled, e.ForeColor, SystemColors.GrayText), TextFormatFlags.VerticalCenter)
                                     End Sub
            AddHandler Box.SelectedIndexChanged, Sub()
                                                     If Box.SelectedIndex = last Then Return
                                                     ' A disabled item cannot be chosen by the user (code may select it): the list goes back to the previous choice.
                                                     If Box.SelectedIndex >= 0 AndAlso Not byCode AndAlso Not Items(Box.SelectedIndex).Enabled Then
                                                         Box.SelectedIndex = last
                                                         Return
                                                     End If
                                                     last = Box.SelectedIndex
                                                     ' The event tells of a choice: a selection cleared (Selected = False, Items.Clear) raises none.
                                                     If last >= 0 Then RaiseEvent SelectedIndexChanged(Me, New Data.PositionChangedEventArgs With {.Position = last})
                                                 End Sub
        End Sub

        Public Property SelectedIndex As Integer
            Get
                Return Box.SelectedIndex
            End Get
            Set(value As Integer)
                byCode = True
                Try
                    Box.SelectedIndex = value
                Finally
                    byCode = False
                End Try
            End Set
        End Property

        Public Property SelectedItem As RadListDataItem
            Get
                Return If(Box.SelectedIndex < 0, Nothing, Items(Box.SelectedIndex))
            End Get
            Set(value As RadListDataItem)
                SelectedIndex = Items.IndexOf(value)
            End Set
        End Property
    End Class

    Public Class ListViewDataItem
        Friend Owner As RadCheckedListBox
        Private mText As String, mState As ToggleState, mFore As Color
        Public Sub New()
        End Sub
        Public Sub New(text As String)
            mText = text
        End Sub
        Public Property Tag As Object
        Public Property Text As String
            Get
                Return mText
            End Get
            Set(value As String)
                mText = value
                If Owner IsNot Nothing Then Owner.Box.Invalidate()
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return mFore
            End Get
            Set(value As Color)
                mFore = value
                If Owner IsNot Nothing Then Owner.Box.Invalidate()
            End Set
        End Property
        ''' <summary>A change redraws the box and raises the owner's ItemCheckedChanged.</summary>
        Public Property CheckState As ToggleState
            Get
                Return mState
            End Get
            Set(value As ToggleState)
                If value = mState Then Return
                mState = value
                If Owner IsNot Nothing Then Owner.OnItemChecked(Me)
            End Set
        End Property
        Public Overrides Function ToString() As String
            Return mText
        End Function
    End Class

    Public Class ListViewItemEventArgs
        Inherits EventArgs
        Public Property Item As ListViewDataItem
    End Class

    ''' <summary>A ListBox drawn with a check box and the item's own text colour; a click toggles On/Off.</summary>
    Public Class RadCheckedListBox
        Inherits RadControl
        Friend ReadOnly Box As New ListBox With {.Dock = DockStyle.Fill, .DrawMode = DrawMode.OwnerDrawFixed, .SelectionMode = SelectionMode.None, .IntegralHeight = False}
        Public ReadOnly Property Items As RadItemCollection(Of ListViewDataItem)
        Public Event ItemCheckedChanged(sender As Object, e As ListViewItemEventArgs)

        Public Sub New()
            Items = New RadItemCollection(Of ListViewDataItem)(
                Sub(i, it)
                    it.Owner = Me
                    Box.Items.Insert(i, it)
                End Sub,
                Sub() Box.Items.Clear())
            Controls.Add(Box)
            Box.ItemHeight = Font.Height + 4
            AddHandler Box.DrawItem, Sub(s, e)
                                         If e.Index < 0 Then Return
                                         Dim it = Items(e.Index), h = e.Bounds.Height - 3
                                         e.Graphics.FillRectangle(SystemBrushes.Window, e.Bounds)
                                         ControlPaint.DrawCheckBox(e.Graphics, e.Bounds.X + 2, e.Bounds.Y + 1, h, h, If(it.CheckState = ToggleState.On, ButtonState.Checked, If(it.CheckState = ToggleState.Indeterminate, ButtonState.Checked Or ButtonState.Inactive, ButtonState.Normal)))
                                         TextRenderer.DrawText(e.Graphics, it.Text, e.Font, New Rectangle(e.Bounds.X + h + 6, e.Bounds.Y, e.Bounds.Width - h - 6, e.Bounds.Height), If(it.ForeColor.IsEmpty, ForeColor, it.ForeColor), TextFormatFlags.VerticalCenter)
                                     End Sub
            AddHandler Box.MouseClick, Sub(s, e)
                                           Dim i = Box.IndexFromPoint(e.Location)
                                           If i >= 0 Then Items(i).CheckState = If(Items(i).CheckState = ToggleState.On, ToggleState.Off, ToggleState.On)
                                       End Sub
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            Box.ItemHeight = Font.Height + 4
        End Sub

        Friend Sub OnItemChecked(item As ListViewDataItem)
            Box.Invalidate()
            RaiseEvent ItemCheckedChanged(Me, New ListViewItemEventArgs With {.Item = item})
        End Sub
    End Class
End Namespace
