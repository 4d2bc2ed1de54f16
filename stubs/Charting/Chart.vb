' Stand-in for the charting namespace of System.Windows.Forms.DataVisualization, which Mono does not
' implement (Series.Add throws NotImplementedException). It has only the members TalvoDex calls, and
' draws its column series plainly: one group of bars a point, one bar a series.
Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Column
        BoxPlot
    End Enum

    Public Enum ChartValueType
        Auto
        [Double]
    End Enum

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Public Sub AddXY(xValue As Object, yValue As Object)
            Add(New DataPoint With {.XValue = CDbl(xValue), .YValues = {CDbl(yValue)}})
        End Sub

        Public Sub DataBindXY(xValue As IEnumerable, ParamArray yValues() As IEnumerable)
            Clear()
            ' Only the first y array is used, whereas the library's DataBindXY binds every y value
            ' array it is given.
            Dim ys As Object() = yValues(0).Cast(Of Object)().ToArray()
            Dim i As Integer = 0
            For Each x As Object In xValue
                AddXY(x, ys(i))
                i += 1
            Next
        End Sub
    End Class

    Public Class Series
        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Property Name As String
        Public Property Color As Color
        Public Property ChartType As SeriesChartType
        Public Property IsValueShownAsLabel As Boolean
        Public Property XValueMember As String
        Public Property YValueMembers As String
        Public Property Font As Font
        Public Property YValueType As ChartValueType
        Public Property IsVisibleInLegend As Boolean = True
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)
        Private ReadOnly owner As Chart

        Friend Sub New(owner As Chart)
            Me.owner = owner
        End Sub

        ' A changed collection repaints the chart once the caller has filled it.
        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            MyBase.InsertItem(index, item)
            owner.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            owner.Invalidate()
        End Sub

        Public Overloads Function Add(name As String) As Series
            Dim series As New Series(name)
            Add(series)
            Return series
        End Function

        Default Public Overloads ReadOnly Property Item(name As String) As Series
            Get
                Return Me.First(Function(s) s.Name = name)
            End Get
        End Property
    End Class

    Public Class Chart
        Inherits Control

        Public ReadOnly Property Series As SeriesCollection

        Public Sub New()
            Series = New SeriesCollection(Me)
            DoubleBuffered = True
            ResizeRedraw = True
            BackColor = Color.White
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' Only column series with points are drawn. The library chart also draws other types
            ' such as BoxPlot, and shows point values when IsValueShownAsLabel is set, which this
            ' stub ignores.
            Dim columns As Series() = Series.Where(Function(s) s.ChartType = SeriesChartType.Column AndAlso s.Points.Count > 0).ToArray()
            Dim plot As New Rectangle(40, 20, Width - 50, Height - 40)
            e.Graphics.DrawRectangle(Pens.Gray, plot)
            If columns.Length = 0 Then Exit Sub
            Dim points As Integer = columns.Max(Function(s) s.Points.Count)
            Dim top As Double = columns.Max(Function(s) s.Points.Max(Function(p) p.YValues(0)))
            If top <= 0 Then top = 1
            e.Graphics.DrawString(top.ToString("G4"), Font, Brushes.Gray, 2, plot.Top)
            e.Graphics.DrawString("0", Font, Brushes.Gray, 2, plot.Bottom - Font.Height)
            Dim groupWidth As Single = CSng(plot.Width / points)
            Dim barWidth As Single = groupWidth / columns.Length
            Dim legendX As Single = plot.Left
            For s As Integer = 0 To columns.Length - 1
                Using brush As New SolidBrush(columns(s).Color)
                    For i As Integer = 0 To columns(s).Points.Count - 1
                        ' Negative values become empty bars here, whereas the library draws such
                        ' columns below the zero line.
                        Dim h As Single = CSng(Math.Max(0, columns(s).Points(i).YValues(0)) / top * plot.Height)
                        e.Graphics.FillRectangle(brush, plot.Left + i * groupWidth + s * barWidth, plot.Bottom - h, Math.Max(1, barWidth), h)
                    Next
                    If columns(s).IsVisibleInLegend Then
                        e.Graphics.FillRectangle(brush, legendX, 4, 10, 10)
                        e.Graphics.DrawString(columns(s).Name, Font, Brushes.Black, legendX + 12, 2)
                        legendX += 14 + e.Graphics.MeasureString(columns(s).Name, Font).Width
                    End If
                End Using
            Next
            e.Graphics.DrawString(columns(0).Points(0).XValue.ToString("G4"), Font, Brushes.Gray, plot.Left, plot.Bottom + 2)
            e.Graphics.DrawString(columns(0).Points(columns(0).Points.Count - 1).XValue.ToString("G4"), Font, Brushes.Gray, plot.Right - 30, plot.Bottom + 2)
        End Sub
    End Class
End Namespace
