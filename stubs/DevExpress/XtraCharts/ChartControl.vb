' Stand-in for DevExpress.XtraCharts.ChartControl: a control that draws its series as a plain line graph,
' the arguments along the bottom in order of first appearance, with a legend of the series names.
Namespace DevExpress.XtraCharts
    Public Class ChartControl
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint, True)
            BackColor = Color.White
            Series = New SeriesCollection(Me)
        End Sub

        Public ReadOnly Property Series As SeriesCollection

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim data = Series.Select(Function(s) Tuple.Create(s, s.Points())).ToList()
            Dim args = data.SelectMany(Function(d) d.Item2.Select(Function(p) p.Key)).Distinct().ToList()
            If args.Count = 0 Then Return
            Dim values = data.SelectMany(Function(d) d.Item2.Select(Function(p) p.Value)).ToList()
            Dim lo = Math.Min(0, values.Min()), hi = values.Max()
            If hi <= lo Then hi = lo + 1
            Dim area As New Rectangle(50, 10, Math.Max(10, Width - 180), Math.Max(10, Height - 50))
            Dim font = Me.Font
            ' value grid and labels
            For i = 0 To 4
                Dim y = area.Bottom - CInt(area.Height * i / 4)
                g.DrawLine(Pens.Gainsboro, area.Left, y, area.Right, y)
                g.DrawString((lo + (hi - lo) * i / 4).ToString("0.##"), font, Brushes.DimGray, 2, y - 7)
            Next
            g.DrawRectangle(Pens.Gray, area)
            Dim xOf = Function(i As Integer) area.Left + If(args.Count = 1, area.Width \ 2, CInt(area.Width * i / (args.Count - 1)))
            Dim yOf = Function(v As Double) area.Bottom - CInt(area.Height * (v - lo) / (hi - lo))
            Dim stepLabel = Math.Max(1, args.Count \ Math.Max(1, area.Width \ 70))
            For i = 0 To args.Count - 1 Step stepLabel
                g.DrawString(args(i), font, Brushes.DimGray, xOf(i) - 30, area.Bottom + 4)
            Next
            ' series lines, markers and legend
            Dim legendY = area.Top
            ' Every series is drawn as a line with markers, whatever its ViewType; the library
            ' draws Bar series as bars and Point series as markers only.
            For Each d In data
                Dim col = If(d.Item1.View.Color.IsEmpty, Color.SteelBlue, d.Item1.View.Color)
                Dim pts = d.Item2.Select(Function(p) New Point(xOf(args.IndexOf(p.Key)), yOf(p.Value))).ToArray()
                Using pen As New Pen(col, 2), br As New SolidBrush(col)
                    If pts.Length > 1 Then g.DrawLines(pen, pts)
                    Dim line = TryCast(d.Item1.View, LineSeriesView)
                    If line Is Nothing OrElse line.MarkerVisibility <> DevExpress.Utils.DefaultBoolean.False Then
                        For Each p In pts
                            g.FillEllipse(br, p.X - 3, p.Y - 3, 7, 7)
                        Next
                    End If
                    g.FillRectangle(br, area.Right + 10, legendY + 4, 12, 8)
                End Using
                g.DrawString(d.Item1.Name, font, Brushes.Black, area.Right + 26, legendY)
                legendY += 18
            Next
        End Sub
    End Class
End Namespace
