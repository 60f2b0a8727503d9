' Stand-in for System.Windows.Forms.DataVisualization.Charting (the chart control; Mono's copy of that assembly throws
' NotImplementedException): a control keeping chart areas, legends and series of points, drawn as lines over the
' labels of the X values, with the value shown at each point that asks for it and the series names as a legend.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace System.Windows.Forms.DataVisualization.Charting
    Public Enum SeriesChartType
        Point = 0
        Line = 3
        Column = 10
    End Enum

    Public Enum IntervalAutoMode
        FixedCount = 0
        VariableCount = 1
    End Enum

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property LineColor As Color = Color.Gainsboro
    End Class

    Public Class Axis
        Public Property MajorGrid As New Grid
        Public Property IsMarginVisible As Boolean = True
        Public Property IntervalAutoMode As IntervalAutoMode
        Public Property IsStartedFromZero As Boolean = True
        Public Property Maximum As Double = Double.NaN
        Public Property Minimum As Double = Double.NaN
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public Property AxisX As New Axis
        Public Property AxisY As New Axis
        ''' <summary>
        ''' The body is empty in this stub, so axis values are never recomputed from the data,
        ''' whereas the chart control recalculates its axis scales here.
        ''' </summary>
        Public Sub RecalculateAxesScale()
        End Sub
    End Class

    Public Class Legend
        Public Property Name As String = ""
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String = ""
        Public Property YValues As Double() = {0}
        Public Property IsValueShownAsLabel As Boolean
        Public Property IsVisibleInLegend As Boolean = True
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Friend Owner As Series
        ''' <summary>One point per X value: the X value's text is the label, the Y value read as a number.</summary>
        Public Sub DataBindXY(xValue As IEnumerable, ParamArray yValues As IEnumerable())
            Clear()
            ' Only the first Y sequence is read, so each point gets a single Y value, unlike the
            ' chart control, which gives each point one Y value from every sequence passed.
            Dim ys = yValues(0).Cast(Of Object)().ToList()
            Dim i = 0
            For Each x In xValue
                Add(New DataPoint With {.AxisLabel = CStr(x), .YValues = {If(i < ys.Count, Val(CStr(ys(i))), 0)}})
                i += 1
            Next
            Owner?.Chart?.Invalidate()
        End Sub
    End Class

    Public Class Series
        Public Sub New()
            Points.Owner = Me
        End Sub
        Public Sub New(name As String)
            Me.New()
            Me.Name = name
        End Sub
        Friend Chart As Chart
        Public Property Name As String = ""
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class NamedCollection(Of T)
        Inherits Collection(Of T)
        Private ReadOnly _name As Func(Of T, String)
        Friend Sub New(name As Func(Of T, String))
            _name = name
        End Sub
        Public Function IndexOf(name As String) As Integer
            Return Items.ToList().FindIndex(Function(x) _name(x) = name)
        End Function
        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                Dim i = IndexOf(name)
                If i < 0 Then Throw New ArgumentException($"'{name}' is not in the collection.")
                Return Items(i)
            End Get
        End Property
    End Class

    Public Class SeriesCollection
        Inherits NamedCollection(Of Series)
        Private ReadOnly _chart As Chart
        Friend Sub New(chart As Chart)
            MyBase.New(Function(s) s.Name)
            _chart = chart
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            item.Chart = _chart
            MyBase.InsertItem(index, item)
            _chart.Invalidate()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _chart.Invalidate()
        End Sub
        Public Overloads Function Add(name As String) As Series
            Dim s As New Series(name)
            Add(s)
            Return s
        End Function
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly Palette As Color() = {Color.Crimson, Color.RoyalBlue, Color.SeaGreen, Color.DarkOrange, Color.Purple, Color.Teal,
                                                     Color.Brown, Color.OliveDrab, Color.DeepPink, Color.SteelBlue, Color.Goldenrod, Color.SlateGray, Color.Indigo, Color.Tomato}
        Public ReadOnly Property ChartAreas As New NamedCollection(Of ChartArea)(Function(a) a.Name)
        Public ReadOnly Property Legends As New NamedCollection(Of Legend)(Function(l) l.Name)
        Public ReadOnly Property Series As SeriesCollection

        Public Sub New()
            Series = New SeriesCollection(Me)
            DoubleBuffered = True
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim plot As New Rectangle(50, 30, Math.Max(10, Width - 70), Math.Max(10, Height - 90))
            g.DrawRectangle(Pens.Gray, plot)
            Dim all = Series.SelectMany(Function(s) s.Points).Select(Function(p) p.YValues(0)).ToList()
            If all.Count = 0 Then Return
            Dim lo = all.Min(), hi = all.Max()
            If hi = lo Then hi = lo + 1
            Dim n = Series.Max(Function(s) s.Points.Count)
            Dim xAt = Function(i As Integer) plot.Left + CSng(If(n <= 1, plot.Width / 2, plot.Width * i / (n - 1)))
            ' The Y scale always runs from the lowest to the highest value of all series and
            ' ignores the axes' Minimum, Maximum and IsStartedFromZero, which the chart control
            ' honours.
            Dim yAt = Function(v As Double) CSng(plot.Bottom - (v - lo) / (hi - lo) * plot.Height)
            For i = 0 To n - 1
                Dim label = Series.Where(Function(s) s.Points.Count > i).First().Points(i).AxisLabel
                g.DrawString(label, Font, Brushes.Black, xAt(i) - 20, plot.Bottom + 4)
            Next
            ' ChartType is ignored, so every series is drawn as a line with dots, while the chart
            ' control draws the default Column type as bars.
            For k = 0 To Series.Count - 1
                Dim s = Series(k)
                Using pen As New Pen(Palette(k Mod Palette.Length), 2), br As New SolidBrush(pen.Color)
                    For i = 0 To s.Points.Count - 1
                        Dim p = New PointF(xAt(i), yAt(s.Points(i).YValues(0)))
                        If i > 0 Then g.DrawLine(pen, New PointF(xAt(i - 1), yAt(s.Points(i - 1).YValues(0))), p)
                        g.FillEllipse(br, p.X - 3, p.Y - 3, 6, 6)
                        If s.Points(i).IsValueShownAsLabel Then g.DrawString(s.Points(i).YValues(0).ToString(), Font, br, p.X + 3, p.Y - 16)
                    Next
                    g.DrawString(s.Name, Font, br, plot.Left + 80 * k, 8)
                End Using
            Next
        End Sub
    End Class
End Namespace
