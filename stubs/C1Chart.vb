' Stand-in for ComponentOne C1.Win.C1Chart: draws the series of its one chart group as lines
' with box symbols on axes scaled to the data, with axis titles and an optional legend.

Imports System.Drawing.Imaging

Namespace C1.Win.C1Chart

    Public Enum CompassEnum
        North
        South
        East
    End Enum

    Public Enum LinePatternEnum
        Solid
    End Enum

    Public Enum SymbolShapeEnum
        Box
    End Enum

    Public Class C1Chart
        Inherits Control
        Implements ISupportInitialize

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            ChartGroups = New ChartGroupsCollection(Me)
            ChartArea = New Area(Me)
            Legend = New Legend(Me)
        End Sub

        ''' <summary>
        ''' Only one chart group exists here, so ChartGroups(1) throws an index error. C1Chart
        ''' always holds two groups and returns the second.
        ''' </summary>
        Public ReadOnly Property ChartGroups As ChartGroupsCollection
        Public ReadOnly Property ChartArea As Area
        Public ReadOnly Property Legend As Legend
        ''' <summary>
        ''' PropBag is only stored and nothing reads it back, whereas C1Chart rebuilds its saved
        ''' settings from this string.
        ''' </summary>
        Public Property PropBag As String

        ' Draws the chart into an image and puts it on the clipboard.
        Public Sub SaveImage(format As ImageFormat)
            ' The clipboard keeps the bitmap, so it is not disposed here.
            Dim bmp As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
            Using g = Graphics.FromImage(bmp)
                Draw(g)
            End Using
            Clipboard.SetImage(bmp)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Draw(e.Graphics)
        End Sub

        Private Sub Draw(g As Graphics)
            g.Clear(BackColor)
            Dim series = ChartGroups.Group0.ChartData.SeriesList.items
            Dim fnt = Font, br As New SolidBrush(ForeColor)
            Dim area As New Rectangle(0, 0, Width, Height)

            ' Legend: one line per series, on the side its Compass names.
            If Legend.Visible AndAlso series.Count > 0 Then
                Dim lh = fnt.Height, lw = 0
                For Each s In series
                    lw = Math.Max(lw, CInt(g.MeasureString(s.Label, fnt).Width) + 24)
                Next
                Dim across = Legend.Compass = CompassEnum.North OrElse Legend.Compass = CompassEnum.South
                Dim total = If(across, lw * series.Count, lh * series.Count)
                Dim lx, ly As Integer
                Select Case Legend.Compass
                    Case CompassEnum.North
                        lx = (Width - total) \ 2 : ly = 4 : area.Y += lh + 8 : area.Height -= lh + 8
                    Case CompassEnum.South
                        lx = (Width - total) \ 2 : ly = Height - lh - 4 : area.Height -= lh + 8
                    ' CompassEnum has no West here, so a legend cannot go on the left as it can in
                    ' C1Chart; every side other than North and South is drawn on the east.
                    Case Else
                        lx = Width - lw - 4 : ly = (Height - total) \ 2 : area.Width -= lw + 8
                End Select
                For Each s In series
                    Using p As New Pen(s.LineStyle.Color, s.LineStyle.Thickness)
                        g.DrawLine(p, lx, ly + lh \ 2, lx + 16, ly + lh \ 2)
                    End Using
                    g.DrawString(s.Label, fnt, br, lx + 20, ly)
                    If across Then lx += lw Else ly += lh
                Next
            End If

            ' Plot area, leaving room for tick labels and axis titles.
            Dim plot As New Rectangle(area.X + 2 * fnt.Height + 40, area.Y + 10,
                                      area.Width - 2 * fnt.Height - 55, area.Height - 2 * fnt.Height - 30)
            If plot.Width < 10 OrElse plot.Height < 10 Then Return
            Dim x0 = 0.0, x1 = 0.0, y0 = 0.0, y1 = 0.0
            For Each s In series
                For i = 0 To Math.Min(s.X.values.Length, s.Y.values.Length) - 1
                    x0 = Math.Min(x0, s.X.values(i)) : x1 = Math.Max(x1, s.X.values(i))
                    y0 = Math.Min(y0, s.Y.values(i)) : y1 = Math.Max(y1, s.Y.values(i))
                Next
            Next
            If x1 = x0 Then x1 = x0 + 1
            If y1 = y0 Then y1 = y0 + 1
            Dim px = Function(v As Double) CSng(plot.Left + (v - x0) / (x1 - x0) * plot.Width)
            Dim py = Function(v As Double) CSng(plot.Bottom - (v - y0) / (y1 - y0) * plot.Height)

            g.DrawRectangle(Pens.Gray, plot)
            For k = 0 To 5
                Dim xv = x0 + (x1 - x0) * k / 5, yv = y0 + (y1 - y0) * k / 5
                Dim xs = Format(xv, "0.##"), ys = Format(yv, "0.##")
                g.DrawLine(Pens.LightGray, px(xv), plot.Top, px(xv), plot.Bottom)
                g.DrawLine(Pens.LightGray, plot.Left, py(yv), plot.Right, py(yv))
                g.DrawString(xs, fnt, br, px(xv) - g.MeasureString(xs, fnt).Width / 2, plot.Bottom + 3)
                g.DrawString(ys, fnt, br, plot.Left - g.MeasureString(ys, fnt).Width - 3, py(yv) - fnt.Height / 2.0F)
            Next
            Dim tx = ChartArea.AxisX.Text, ty = ChartArea.AxisY.Text
            g.DrawString(tx, fnt, br, plot.Left + (plot.Width - g.MeasureString(tx, fnt).Width) / 2, plot.Bottom + fnt.Height + 6)
            Dim st = g.Save()
            g.TranslateTransform(area.X + 4, plot.Top + (plot.Height + g.MeasureString(ty, fnt).Width) / 2)
            g.RotateTransform(-90)
            g.DrawString(ty, fnt, br, 0, 0)
            g.Restore(st)

            For Each s In series
                Dim n = Math.Min(s.X.values.Length, s.Y.values.Length)
                Dim pts(n - 1) As PointF
                For i = 0 To n - 1
                    pts(i) = New PointF(px(s.X.values(i)), py(s.Y.values(i)))
                Next
                If n > 1 Then
                    ' LineStyle.Pattern and SymbolStyle.Shape are never read, so each line is
                    ' drawn solid and each symbol as a filled square, whereas C1Chart draws the
                    ' pattern and shape the styles name.
                    Using p As New Pen(s.LineStyle.Color, s.LineStyle.Thickness)
                        g.DrawLines(p, pts)
                    End Using
                End If
                Using b As New SolidBrush(s.SymbolStyle.Color)
                    Dim z = s.SymbolStyle.Size
                    For Each pt In pts
                        g.FillRectangle(b, pt.X - z / 2.0F, pt.Y - z / 2.0F, z, z)
                    Next
                End Using
            Next
            br.Dispose()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' Parts of the chart: each holds the chart, to repaint it when changed.
    Public Class ChartPart
        Friend ReadOnly chart As C1Chart

        Friend Sub New(chart As C1Chart)
            Me.chart = chart
        End Sub
    End Class

    Public Class Area
        Inherits ChartPart

        Friend Sub New(chart As C1Chart)
            MyBase.New(chart)
            AxisX = New Axis(chart)
            AxisY = New Axis(chart)
        End Sub

        Public ReadOnly Property AxisX As Axis
        Public ReadOnly Property AxisY As Axis
    End Class

    Public Class Axis
        Inherits ChartPart

        Private txt As String = ""

        Friend Sub New(chart As C1Chart)
            MyBase.New(chart)
        End Sub

        Public Property Text As String
            Get
                Return txt
            End Get
            Set(value As String)
                txt = value
                chart.Invalidate()
            End Set
        End Property
    End Class

    Public Class Legend
        Inherits ChartPart

        Private vis As Boolean
        Private side As CompassEnum = CompassEnum.East

        Friend Sub New(chart As C1Chart)
            MyBase.New(chart)
        End Sub

        Public Property Visible As Boolean
            Get
                Return vis
            End Get
            Set(value As Boolean)
                vis = value
                chart.Invalidate()
            End Set
        End Property

        Public Property Compass As CompassEnum
            Get
                Return side
            End Get
            Set(value As CompassEnum)
                side = value
                chart.Invalidate()
            End Set
        End Property
    End Class

    Public Class ChartGroupsCollection
        Private ReadOnly groups As ChartGroup()

        Friend Sub New(chart As C1Chart)
            groups = {New ChartGroup(chart)}
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As ChartGroup
            Get
                Return groups(index)
            End Get
        End Property

        Public ReadOnly Property Group0 As ChartGroup
            Get
                Return groups(0)
            End Get
        End Property
    End Class

    Public Class ChartGroup
        Friend Sub New(chart As C1Chart)
            ChartData = New ChartData(chart)
        End Sub

        Public ReadOnly Property ChartData As ChartData
    End Class

    Public Class ChartData
        Friend Sub New(chart As C1Chart)
            SeriesList = New ChartDataSeriesCollection(chart)
        End Sub

        Public ReadOnly Property SeriesList As ChartDataSeriesCollection
    End Class

    Public Class ChartDataSeriesCollection
        Inherits ChartPart

        Friend ReadOnly items As New List(Of ChartDataSeries)

        Friend Sub New(chart As C1Chart)
            MyBase.New(chart)
        End Sub

        Public Sub Clear()
            items.Clear()
            chart.Invalidate()
        End Sub

        Public Function AddNewSeries() As ChartDataSeries
            Dim s As New ChartDataSeries(chart)
            items.Add(s)
            chart.Invalidate()
            Return s
        End Function
    End Class

    Public Class ChartDataSeries
        Inherits ChartPart

        Private lbl As String = ""

        Friend Sub New(chart As C1Chart)
            MyBase.New(chart)
            X = New ChartDataArray(chart)
            Y = New ChartDataArray(chart)
            LineStyle = New LineStyle()
            SymbolStyle = New SymbolStyle()
        End Sub

        Public ReadOnly Property X As ChartDataArray
        Public ReadOnly Property Y As ChartDataArray
        Public ReadOnly Property LineStyle As LineStyle
        Public ReadOnly Property SymbolStyle As SymbolStyle

        Public Property Label As String
            Get
                Return lbl
            End Get
            Set(value As String)
                lbl = value
                chart.Invalidate()
            End Set
        End Property
    End Class

    Public Class ChartDataArray
        Inherits ChartPart

        Friend values As Double() = {}

        Friend Sub New(chart As C1Chart)
            MyBase.New(chart)
        End Sub

        Public Sub CopyDataIn(data As Double())
            values = CType(data.Clone(), Double())
            chart.Invalidate()
        End Sub
    End Class

    ' Styles are read when the chart is next drawn, which the data or label change that comes
    ' with them asks for.
    Public Class LineStyle
        Public Property Color As Color = Color.Black
        Public Property Thickness As Integer = 1
        Public Property Pattern As LinePatternEnum
    End Class

    Public Class SymbolStyle
        Public Property Color As Color = Color.Black
        Public Property Size As Integer = 5
        Public Property Shape As SymbolShapeEnum
    End Class

End Namespace
