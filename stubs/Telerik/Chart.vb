' Stand-in for Telerik UI for WinForms, an outside library that cannot be had here.
' Written from the project's calls; the chart draws its line series itself with GDI+.

Namespace UI
    Public Class LineSeries
        Friend Chart As RadChartView
        Private mVisible As Boolean = True
        Public Property Name As String
        Public Property LegendTitle As String
        Public Property DataSource As DataTable
        ''' <summary>Column of the X values (numbers; other values are placed by row order).</summary>
        Public Property CategoryMember As String
        ''' <summary>Column of the Y values; rows holding DBNull or NaN are skipped.</summary>
        Public Property ValueMember As String
        Public Property BorderColor As Color = Color.Black
        Public Property BorderWidth As Single = 2
        ''' <summary>Marker size; 0 draws no markers.</summary>
        Public Property PointSize As SizeF
        Public Property DashStyle As DashStyle = DashStyle.Solid
        Public Property IsVisible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                If Chart IsNot Nothing Then Chart.Invalidate()
            End Set
        End Property
    End Class

    Public Class RadChartView
        Inherits RadControl
        Public ReadOnly Property Series As New ObservableCollection(Of LineSeries)
        Public Property ShowLegend As Boolean
        Public Property ShowGrid As Boolean = True
        Private ReadOnly watched As New HashSet(Of DataView)

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
            BackColor = Color.White
            AddHandler Series.CollectionChanged, Sub(s, e)
                                                     If e.NewItems IsNot Nothing Then
                                                         For Each ls As LineSeries In e.NewItems
                                                             ls.Chart = Me
                                                         Next
                                                     End If
                                                     Invalidate()
                                                 End Sub
        End Sub

        ' Axis bounds on whole steps of 1, 2 or 5 x 10^n, about six steps across the data.
        Private Shared Function Axis(lo As Double, hi As Double) As Double()
            If hi - lo < 0.000001 Then
                lo -= 1
                hi += 1
            End If
            Dim raw = (hi - lo) / 6, mag = 10 ^ Math.Floor(Math.Log10(raw))
            Dim st = mag * If(raw / mag <= 1, 1, If(raw / mag <= 2, 2, If(raw / mag <= 5, 5, 10)))
            Return {Math.Floor(lo / st) * st, Math.Ceiling(hi / st) * st, st}
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim lines As New List(Of KeyValuePair(Of LineSeries, List(Of PointF)))
            For Each s In Series.Where(Function(x) x.IsVisible AndAlso x.DataSource IsNot Nothing)
                ' Redraw whenever the table's rows change.
                If watched.Add(s.DataSource.DefaultView) Then AddHandler s.DataSource.DefaultView.ListChanged, Sub() Invalidate()
                Dim pts As New List(Of PointF)
                For Each r As DataRowView In s.DataSource.DefaultView
                    Dim c = r(s.CategoryMember), v = r(s.ValueMember)
                    ' A numeric category is placed at its value on a linear scale, and any other
                    ' category at the count of points kept so far, so skipped rows leave no gap;
                    ' Telerik's LineSeries sits on a categorical axis that spaces every category
                    ' evenly in row order, numbers included.
                    If Not IsDBNull(v) AndAlso Not IsDBNull(c) AndAlso Not Double.IsNaN(v) Then pts.Add(New PointF(If(IsNumeric(c), CSng(c), pts.Count), CSng(v)))
                Next
                lines.Add(New KeyValuePair(Of LineSeries, List(Of PointF))(s, pts))
            Next
            Dim all = lines.SelectMany(Function(l) l.Value).ToList()
            If all.Count = 0 Then Return
            Dim ax = Axis(all.Min(Function(p) p.X), all.Max(Function(p) p.X)), ay = Axis(all.Min(Function(p) p.Y), all.Max(Function(p) p.Y))
            Dim legendW = If(ShowLegend, 120, 0)
            Dim area As New RectangleF(45, 10, Math.Max(Width - 60 - legendW, 10), Math.Max(Height - 40, 10))
            Dim map = Function(p As PointF) New PointF(CSng(area.Left + (p.X - ax(0)) / (ax(1) - ax(0)) * area.Width), CSng(area.Bottom - (p.Y - ay(0)) / (ay(1) - ay(0)) * area.Height))
            Using gridPen As New Pen(Color.Gainsboro), right As New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}, center As New StringFormat With {.Alignment = StringAlignment.Center}
                For i = 0 To CInt((ay(1) - ay(0)) / ay(2))
                    Dim v = ay(0) + i * ay(2), y = map(New PointF(CSng(ax(0)), CSng(v))).Y
                    If ShowGrid Then g.DrawLine(gridPen, area.Left, y, area.Right, y)
                    g.DrawString(v.ToString("0.##"), Font, Brushes.Black, area.Left - 3, y, right)
                Next
                For i = 0 To CInt((ax(1) - ax(0)) / ax(2))
                    Dim v = ax(0) + i * ax(2), x = map(New PointF(CSng(v), CSng(ay(0)))).X
                    If ShowGrid Then g.DrawLine(gridPen, x, area.Top, x, area.Bottom)
                    g.DrawString(v.ToString("0.##"), Font, Brushes.Black, x, area.Bottom + 3, center)
                Next
            End Using
            g.DrawLine(Pens.Black, area.Left, area.Top, area.Left, area.Bottom)
            g.DrawLine(Pens.Black, area.Left, area.Bottom, area.Right, area.Bottom)
            g.SetClip(area)
            For Each l In lines
                Dim s = l.Key, sp = l.Value.Select(map).ToArray()
                Using p As New Pen(s.BorderColor, s.BorderWidth) With {.DashStyle = s.DashStyle}, b As New SolidBrush(s.BorderColor)
                    If sp.Length > 1 Then g.DrawLines(p, sp)
                    If s.PointSize.Width > 0 Then
                        For Each q In sp
                            g.FillEllipse(b, q.X - s.PointSize.Width / 2, q.Y - s.PointSize.Height / 2, s.PointSize.Width, s.PointSize.Height)
                        Next
                    End If
                End Using
            Next
            g.ResetClip()
            If Not ShowLegend Then Return
            For i = 0 To lines.Count - 1
                Dim s = lines(i).Key, y = 15 + i * 18
                Using p As New Pen(s.BorderColor, s.BorderWidth) With {.DashStyle = s.DashStyle}
                    g.DrawLine(p, Width - legendW, y, Width - legendW + 20, y)
                End Using
                g.DrawString(If(s.LegendTitle, s.Name), Font, Brushes.Black, Width - legendW + 25, y - Font.Height \ 2)
            Next
        End Sub
    End Class
End Namespace
