' Stand-in for Telerik UI for WinForms, an outside library that cannot be had here.
' Written from the project's calls, over plain System.Windows.Forms controls.

Namespace Enumerations
    Public Enum ToggleState
        Off
        [On]
        Indeterminate
    End Enum
End Namespace

' Designer-only objects: the forms declare them but draw nothing with them.
Public Class EditorRootRadElement : End Class
Public Class ChamferedRectShape : End Class
Namespace Tests
    Public Class DonutShape : End Class
End Namespace
Namespace OldShapeEditor
    Public Class CustomShape : End Class
End Namespace

Namespace UI
    ''' <summary>Base of the controls that the designer code wraps in BeginInit/EndInit.</summary>
    Public Class RadControl
        Inherits Control
        Implements ISupportInitialize
        ''' <summary>
        ''' Both bodies are empty, so each property the designer code sets between BeginInit and
        ''' EndInit takes effect at once; Telerik's RadControl holds back its layout work until
        ''' EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit : End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit : End Sub
    End Class

    ''' <summary>Item list that mirrors every insert and clear into the control that shows it.</summary>
    Public Class RadItemCollection(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)
        Private ReadOnly inserted As Action(Of Integer, T), cleared As Action
        Friend Sub New(inserted As Action(Of Integer, T), cleared As Action)
            Me.inserted = inserted
            Me.cleared = cleared
        End Sub
        Public Sub AddRange(ParamArray items() As T)
            For Each it In items
                Add(it)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            inserted(index, item)
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            cleared()
        End Sub
    End Class

    Public Class RadLabel
        Inherits Label
        Public Sub New()
            AutoSize = True
        End Sub
    End Class

    Public Class RadButton : Inherits Button : End Class
    Public Class RadPanel : Inherits Panel : End Class
    Public Class RadGroupBox : Inherits GroupBox : End Class

    Public Class RadToggleButton
        Inherits CheckBox
        Public Sub New()
            Appearance = Appearance.Button
            TextAlign = ContentAlignment.MiddleCenter
        End Sub
        ' CheckState and ToggleState number their members alike: Off/Unchecked, On/Checked, Indeterminate.
        Public Property ToggleState As ToggleState
            Get
                Return CType(CheckState, ToggleState)
            End Get
            Set(value As ToggleState)
                CheckState = CType(value, CheckState)
            End Set
        End Property
    End Class

    Public Class RadTextBox
        Inherits TextBox
        Private ReadOnly hint As New Label With {.ForeColor = Color.Gray, .AutoSize = True, .Location = New Point(1, 1)}
        Public Sub New()
            Controls.Add(hint)
            AddHandler hint.Click, Sub() Focus()
        End Sub
        ''' <summary>Grey hint shown while the box is empty.</summary>
        Public Property NullText As String
            Get
                Return hint.Text
            End Get
            Set(value As String)
                hint.Text = value
            End Set
        End Property
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            hint.Visible = TextLength = 0
        End Sub
    End Class

    ''' <summary>
    ''' Only a header strip over a panel: clicking the header does nothing, whereas Telerik's
    ''' RadCollapsiblePanel collapses and expands its content from the header.
    ''' </summary>
    Public Class RadCollapsiblePanel
        Inherits Panel
        Private ReadOnly header As New Label With {.Dock = DockStyle.Top, .Height = 24, .TextAlign = ContentAlignment.MiddleLeft, .BackColor = Color.Gainsboro}
        Public Sub New()
            Controls.Add(header)
        End Sub
        Public Property HeaderText As String
            Get
                Return header.Text
            End Get
            Set(value As String)
                header.Text = value
            End Set
        End Property
        ' The header is kept last in Controls so that it is docked first and docked children sit below it.
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            header.SendToBack()
        End Sub
    End Class

    Public Class RadColorBox
        Inherits Control
        Private mValue As Color
        Public Sub New()
            ResizeRedraw = True
            BackColor = SystemColors.Window
        End Sub
        Public Property Value As Color
            Get
                Return mValue
            End Get
            Set(v As Color)
                mValue = v
                Invalidate()
            End Set
        End Property
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim r As New Rectangle(3, 3, Height - 7, Height - 7)
            Using b As New SolidBrush(mValue)
                e.Graphics.FillRectangle(b, r)
            End Using
            e.Graphics.DrawRectangle(Pens.Gray, r)
            TextRenderer.DrawText(e.Graphics, String.Format("{0}, {1}, {2}", mValue.R, mValue.G, mValue.B), Font, New Rectangle(Height + 2, 0, Width - Height, Height), ForeColor, TextFormatFlags.VerticalCenter)
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, Color.DarkGray, ButtonBorderStyle.Solid)
        End Sub
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Using d As New ColorDialog With {.Color = mValue}
                If d.ShowDialog(Me) = DialogResult.OK Then Value = d.Color
            End Using
        End Sub
    End Class
End Namespace
