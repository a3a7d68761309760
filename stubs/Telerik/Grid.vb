' Stand-in for Telerik UI for WinForms, an outside library that cannot be had here.
' Written from the project's calls, over a plain System.Windows.Forms DataGridView.
Namespace UI
    Public Enum GridViewAutoSizeColumnsMode
        None
        Fill
    End Enum

    ''' <summary>A grid column is the DataGridView column itself, with the names the callers use.</summary>
    Public Class GridViewColumn
        Inherits DataGridViewColumn
        Public Sub New()
            MyBase.New(New DataGridViewTextBoxCell())
        End Sub
        ''' <summary>"{0:N2}" style text applied to the cell value when it is shown.</summary>
        Public Property FormatString As String
        ''' <summary>In Fill mode the widths act as proportions.</summary>
        Public Shadows Property Width As Integer
            Get
                Return MyBase.Width
            End Get
            Set(value As Integer)
                MyBase.Width = value
                FillWeight = Math.Max(value, 1)
            End Set
        End Property
        Public Property MinWidth As Integer
            Get
                Return MinimumWidth
            End Get
            Set(value As Integer)
                MinimumWidth = value
            End Set
        End Property
        Public Property IsVisible As Boolean
            Get
                Return Visible
            End Get
            Set(value As Boolean)
                Visible = value
            End Set
        End Property
        ' ContentAlignment and DataGridViewContentAlignment give their members the same numbers.
        Public Property TextAlignment As ContentAlignment
            Get
                Return CType(DefaultCellStyle.Alignment, ContentAlignment)
            End Get
            Set(value As ContentAlignment)
                DefaultCellStyle.Alignment = CType(value, DataGridViewContentAlignment)
            End Set
        End Property
        Public Property AllowSort As Boolean
            Get
                Return SortMode <> DataGridViewColumnSortMode.NotSortable
            End Get
            Set(value As Boolean)
                SortMode = If(value, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
            End Set
        End Property
    End Class

    Public Class GridViewDataColumn
        Inherits GridViewColumn
        Public Property FieldName As String
            Get
                Return DataPropertyName
            End Get
            Set(value As String)
                DataPropertyName = value
            End Set
        End Property
    End Class

    Public Class GridViewTextBoxColumn : Inherits GridViewDataColumn : End Class

    Public Class GridViewDecimalColumn
        Inherits GridViewDataColumn
        Public Property DecimalPlaces As Integer
            Get
                Return If(DefaultCellStyle.Format Like "N#*", CInt(DefaultCellStyle.Format.Substring(1)), 0)
            End Get
            Set(value As Integer)
                DefaultCellStyle.Format = "N" & value
            End Set
        End Property
    End Class

    ''' <summary>A button per row, drawn by the grid; a click raises the grid's CommandCellClick.</summary>
    Public Class GridViewCommandColumn
        Inherits GridViewDataColumn
        Public Sub New()
            CellTemplate = New DataGridViewButtonCell()
            [ReadOnly] = True
        End Sub
        Public Property Image As Image
        Public Property ImageAlignment As ContentAlignment = ContentAlignment.MiddleCenter
        Public Property DefaultText As String
        Public Property UseDefaultText As Boolean
    End Class

    Public Class GridViewColumnCollection
        Inherits RadItemCollection(Of GridViewDataColumn)
        Friend Sub New(inserted As Action(Of Integer, GridViewDataColumn), cleared As Action)
            MyBase.New(inserted, cleared)
        End Sub
        ''' <summary>The column of that name, any letter case; Nothing if none.</summary>
        Default Public Overloads ReadOnly Property Item(name As String) As GridViewDataColumn
            Get
                Return Me.FirstOrDefault(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    Public Class GridViewRowInfo
        Friend ReadOnly Row As DataGridViewRow
        Friend Sub New(row As DataGridViewRow)
            Me.Row = row
        End Sub
        ''' <summary>The row's cell in the column of that name (any letter case).</summary>
        Public ReadOnly Property Cells(name As String) As DataGridViewCell
            Get
                Return Row.Cells(CType(Row.DataGridView, RadGridView).Columns(name).Index)
            End Get
        End Property
    End Class

    Public Class GridViewCellEventArgs
        Inherits EventArgs
        Public Property Row As GridViewRowInfo
        Public Property Column As GridViewColumn
    End Class

    Public Class RadButtonElement
        Public Property BackColor As Color
        Public Property ImageAlignment As ContentAlignment
    End Class

    Public Class GridCellElement
        Public Property ColumnInfo As GridViewColumn
        Public Property RowIndex As Integer
        Public Property Value As Object
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public ReadOnly Property Children As New List(Of RadButtonElement)
    End Class

    Public Class CellFormattingEventArgs
        Inherits EventArgs
        Public Property CellElement As GridCellElement
    End Class

    Public Class GridViewCellPaintEventArgs : Inherits EventArgs : End Class

    Public Class GridTableElement
        Private ReadOnly grid As RadGridView
        Friend Sub New(grid As RadGridView)
            Me.grid = grid
        End Sub
        Public Property TableHeaderHeight As Integer
            Get
                Return grid.ColumnHeadersHeight
            End Get
            Set(value As Integer)
                grid.ColumnHeadersHeight = value
            End Set
        End Property
        Public Property RowHeight As Integer
            Get
                Return grid.RowTemplate.Height
            End Get
            Set(value As Integer)
                grid.RowTemplate.Height = value
                For Each r As DataGridViewRow In grid.Rows
                    r.Height = value
                Next
            End Set
        End Property
    End Class

    Public Class RadGridView
        Inherits DataGridView
        Public Shadows ReadOnly Property Columns As GridViewColumnCollection
        Public ReadOnly Property TableElement As GridTableElement
        ''' <summary>This grid keeps no filters of its own: rows are filtered through the table's DefaultView.</summary>
        Public ReadOnly Property FilterDescriptors As New List(Of Object)
        ''' <summary>
        ''' Stored and ignored: no group panel is ever drawn, while Telerik's RadGridView shows its
        ''' group panel when this is True, as it is by default.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean
        Public Event CommandCellClick(sender As Object, e As GridViewCellEventArgs)
        Public Shadows Event CellFormatting(sender As Object, e As CellFormattingEventArgs)

        Public Sub New()
            Columns = New GridViewColumnCollection(Sub(i, c) MyBase.Columns.Insert(i, c), Sub() MyBase.Columns.Clear())
            TableElement = New GridTableElement(Me)
            AutoGenerateColumns = False
            RowHeadersVisible = False
            ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            BackgroundColor = SystemColors.Window
        End Sub

        ''' <summary>A DataTable; its columns are added (numbers as GridViewDecimalColumn) before any unbound ones,
        ''' and the grid shows the table's DefaultView, so its RowFilter applies.</summary>
        Public Shadows Property DataSource As Object
            Get
                Return MyBase.DataSource
            End Get
            Set(value As Object)
                Dim n = 0
                ' Anything but a DataTable fails here: another list throws InvalidCastException
                ' and Nothing throws NullReferenceException, whereas Telerik's RadGridView binds
                ' other lists and takes Nothing to unbind. Columns are also added whatever
                ' AutoGenerateColumns says, a setting Telerik honours.
                For Each dc As DataColumn In CType(value, DataTable).Columns
                    If Columns(dc.ColumnName) Is Nothing Then
                        Dim c As GridViewDataColumn = If({GetType(Double), GetType(Decimal), GetType(Integer)}.Contains(dc.DataType), New GridViewDecimalColumn(), New GridViewTextBoxColumn())
                        c.Name = dc.ColumnName
                        c.FieldName = dc.ColumnName
                        c.HeaderText = dc.ColumnName
                        Columns.Insert(n, c)
                    End If
                    n += 1
                Next
                MyBase.DataSource = value
            End Set
        End Property

        Public Property AllowAddNewRow As Boolean
            Get
                Return AllowUserToAddRows
            End Get
            Set(value As Boolean)
                AllowUserToAddRows = value
            End Set
        End Property
        Public Property AllowDeleteRow As Boolean
            Get
                Return AllowUserToDeleteRows
            End Get
            Set(value As Boolean)
                AllowUserToDeleteRows = value
            End Set
        End Property
        Public Shadows Property AutoSizeColumnsMode As GridViewAutoSizeColumnsMode
            Get
                Return If(MyBase.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, GridViewAutoSizeColumnsMode.Fill, GridViewAutoSizeColumnsMode.None)
            End Get
            Set(value As GridViewAutoSizeColumnsMode)
                MyBase.AutoSizeColumnsMode = If(value = GridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property

        ''' <summary>Data rows only (the new-row line is not counted).</summary>
        Public Shadows ReadOnly Property RowCount As Integer
            Get
                Return Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
            End Get
        End Property

        Public Shadows Property CurrentRow As GridViewRowInfo
            Get
                ' A new wrapper is made on each read, so two reads are never the same object and
                ' comparing them by reference fails; Telerik's CurrentRow returns the grid's own
                ' row object each time.
                Return If(MyBase.CurrentRow Is Nothing, Nothing, New GridViewRowInfo(MyBase.CurrentRow))
            End Get
            Set(value As GridViewRowInfo)
                CurrentCell = If(value Is Nothing, Nothing, value.Row.Cells.Cast(Of DataGridViewCell).FirstOrDefault(Function(c) c.Visible))
            End Set
        End Property

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            Dim col = TryCast(MyBase.Columns(e.ColumnIndex), GridViewColumn)
            If col IsNot Nothing AndAlso Not String.IsNullOrEmpty(col.FormatString) AndAlso e.Value IsNot Nothing AndAlso Not IsDBNull(e.Value) Then
                e.Value = String.Format(col.FormatString, e.Value)
                e.FormattingApplied = True
            End If
            MyBase.OnCellFormatting(e)
        End Sub

        ''' <summary>Raises CellFormatting for every painted cell and paints with the colours set there;
        ''' command cells are drawn here as a button with the column's image or text.</summary>
        Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
            Dim col = If(e.RowIndex < 0 OrElse e.ColumnIndex < 0, Nothing, TryCast(MyBase.Columns(e.ColumnIndex), GridViewColumn))
            If col Is Nothing Then
                MyBase.OnCellPainting(e)
                Return
            End If
            Dim cmd = TryCast(col, GridViewCommandColumn)
            ' A fresh element is made for each painted cell, so colours set in one CellFormatting
            ' call never carry over to another cell, and BackColor shows as set; in Telerik the
            ' cell elements are reused while scrolling, so a colour set for one row stays until it
            ' is reset, and a BackColor needs DrawFill and a solid GradientStyle to appear.
            Dim el As New GridCellElement With {.ColumnInfo = col, .RowIndex = e.RowIndex, .Value = e.Value, .BackColor = e.CellStyle.BackColor, .ForeColor = e.CellStyle.ForeColor}
            If cmd IsNot Nothing Then el.Children.Add(New RadButtonElement With {.BackColor = SystemColors.Control, .ImageAlignment = cmd.ImageAlignment})
            RaiseEvent CellFormatting(Me, New CellFormattingEventArgs With {.CellElement = el})
            e.CellStyle.BackColor = el.BackColor
            e.CellStyle.ForeColor = el.ForeColor
            MyBase.OnCellPainting(e)
            If cmd Is Nothing OrElse Rows(e.RowIndex).IsNewRow Then Return
            e.PaintBackground(e.ClipBounds, False)
            Dim btn = el.Children(0), r = e.CellBounds
            r.Inflate(-2, -2)
            Using b As New SolidBrush(btn.BackColor)
                e.Graphics.FillRectangle(b, r)
            End Using
            ControlPaint.DrawBorder3D(e.Graphics, r, Border3DStyle.Raised)
            If cmd.Image IsNot Nothing Then
                Dim k = Math.Min(1.0, Math.Min((r.Width - 4) / cmd.Image.Width, (r.Height - 4) / cmd.Image.Height))
                Dim w = CInt(cmd.Image.Width * k), h = CInt(cmd.Image.Height * k), a = CInt(btn.ImageAlignment)
                Dim x = If((a And &H111) <> 0, r.Left + 2, If((a And &H444) <> 0, r.Right - w - 2, r.Left + (r.Width - w) \ 2))
                Dim y = If((a And &H7) <> 0, r.Top + 2, If((a And &H700) <> 0, r.Bottom - h - 2, r.Top + (r.Height - h) \ 2))
                e.Graphics.DrawImage(cmd.Image, x, y, w, h)
            Else
                TextRenderer.DrawText(e.Graphics, If(cmd.UseDefaultText, cmd.DefaultText, CStr(If(IsDBNull(e.Value), "", e.Value))), e.CellStyle.Font, r, el.ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
            e.Handled = True
        End Sub

        Protected Overrides Sub OnCellClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellClick(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Rows(e.RowIndex).IsNewRow Then Return
            Dim cmd = TryCast(MyBase.Columns(e.ColumnIndex), GridViewCommandColumn)
            If cmd IsNot Nothing Then RaiseEvent CommandCellClick(Me, New GridViewCellEventArgs With {.Row = New GridViewRowInfo(Rows(e.RowIndex)), .Column = cmd})
        End Sub
    End Class
End Namespace
