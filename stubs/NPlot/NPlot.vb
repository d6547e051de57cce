' Stand-in for the NPlot charting library, which no registry serves here. It holds only the
' members SystemFibonacciFX calls: a Windows Forms plot surface that really draws the line, point
' and candle plots added to it, with axes, and converts between screen points and chart values.
' X world values are dates: a Date is taken by its ticks, a Long as Date.ToBinary gives it, so
' Date.FromBinary turns an X world value back into the date.

Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

''' <summary>Anything the plot surface can draw.</summary>
Public Interface IDrawable
    Sub Draw(ByVal g As Graphics, ByVal xAxis As PhysicalAxis, ByVal yAxis As PhysicalAxis)
    ''' <summary>The world range of the plot's data; NaN where the plot does not widen an axis.</summary>
    Sub GetRanges(ByRef xMin As Double, ByRef xMax As Double, ByRef yMin As Double, ByRef yMax As Double)
End Interface

Public Class Axis
    Public WorldMin As Double = Double.NaN
    Public WorldMax As Double = Double.NaN
    Public TicksIndependentOfPhysicalExtent As Boolean

    ''' <summary>Widens the axis so that it holds the given range.</summary>
    Friend Sub Include(ByVal min As Double, ByVal max As Double)
        If Not Double.IsNaN(min) AndAlso (Double.IsNaN(WorldMin) OrElse min < WorldMin) Then WorldMin = min
        If Not Double.IsNaN(max) AndAlso (Double.IsNaN(WorldMax) OrElse max > WorldMax) Then WorldMax = max
    End Sub

    Friend Overridable Function Label(ByVal world As Double) As String
        Return world.ToString("G6")
    End Function

    ''' <summary>World values of the ticks: a fixed ten, or one per 60 pixels of the axis.</summary>
    Friend Function Ticks(ByVal length As Integer) As List(Of Double)
        Dim result As New List(Of Double)
        Dim count As Integer = If(TicksIndependentOfPhysicalExtent, 10, Math.Max(2, length \ 60))
        For i As Integer = 0 To count
            result.Add(WorldMin + (WorldMax - WorldMin) * i / count)
        Next
        Return result
    End Function
End Class

''' <summary>A date axis: its world values are date ticks and its labels dates.</summary>
Public Class TradingDateTimeAxis
    Inherits Axis

    ''' <summary>
    ''' Dates are spaced linearly by their ticks here, so weekends and other days without trades
    ''' take room on the axis. NPlot's TradingDateTimeAxis instead leaves non-trading time out.
    ''' </summary>
    Friend Overrides Function Label(ByVal world As Double) As String
        Return New Date(CLng(Math.Max(0, Math.Min(world, Date.MaxValue.Ticks)))).ToString("d")
    End Function
End Class

''' <summary>An axis as laid out on the screen, from PhysicalMin to its other end.</summary>
Public Class PhysicalAxis
    Public ReadOnly PhysicalMin As Point
    Public ReadOnly PhysicalMax As Point
    Private ReadOnly worldAtMin As Double
    Private ReadOnly worldAtMax As Double

    Friend Sub New(ByVal physicalMin As Point, ByVal physicalMax As Point, ByVal worldAtMin As Double, ByVal worldAtMax As Double)
        Me.PhysicalMin = physicalMin
        Me.PhysicalMax = physicalMax
        Me.worldAtMin = worldAtMin
        Me.worldAtMax = worldAtMax
    End Sub

    Public ReadOnly Property PhysicalLength() As Integer
        Get
            Return Math.Abs(PhysicalMax.X - PhysicalMin.X) + Math.Abs(PhysicalMax.Y - PhysicalMin.Y)
        End Get
    End Property

    Private ReadOnly Property Horizontal() As Boolean
        Get
            Return PhysicalMax.X <> PhysicalMin.X
        End Get
    End Property

    ''' <summary>The world value at a screen point, read along this axis; clip keeps it on the axis.</summary>
    Public Function PhysicalToWorld(ByVal p As Point, ByVal clip As Boolean) As Double
        Dim t As Double
        If Horizontal Then
            t = (p.X - PhysicalMin.X) / (PhysicalMax.X - PhysicalMin.X)
        Else
            t = (p.Y - PhysicalMin.Y) / (PhysicalMax.Y - PhysicalMin.Y)
        End If
        If clip Then t = Math.Max(0, Math.Min(1, t))
        Return worldAtMin + t * (worldAtMax - worldAtMin)
    End Function

    ''' <summary>The screen point on this axis of a world value; clip keeps it on the axis.</summary>
    Public Function WorldToPhysical(ByVal coord As Double, ByVal clip As Boolean) As PointF
        If clip Then coord = Math.Max(Math.Min(worldAtMin, worldAtMax), Math.Min(Math.Max(worldAtMin, worldAtMax), coord))
        If Horizontal Then Return New PointF(WorldToPhysical(coord), PhysicalMin.Y)
        Return New PointF(PhysicalMin.X, WorldToPhysical(coord))
    End Function

    ''' <summary>The screen coordinate (X or Y, along this axis) of a world value.</summary>
    Friend Function WorldToPhysical(ByVal world As Double) As Single
        Dim t As Double = 0
        If worldAtMax <> worldAtMin Then t = (world - worldAtMin) / (worldAtMax - worldAtMin)
        t = Math.Max(-10, Math.Min(11, t))
        If Horizontal Then Return CSng(PhysicalMin.X + t * (PhysicalMax.X - PhysicalMin.X))
        Return CSng(PhysicalMin.Y + t * (PhysicalMax.Y - PhysicalMin.Y))
    End Function
End Class

''' <summary>What the plots with data share: the values and the dates they stand at.</summary>
Public MustInherit Class BasePlot
    Implements IDrawable

    Public DataSource As Object
    Public AbscissaData As Object

    Friend Shared Function Values(ByVal data As Object) As List(Of Double)
        Dim result As New List(Of Double)
        If data Is Nothing Then Return result
        For Each v As Object In CType(data, IEnumerable)
            result.Add(CDbl(v))
        Next
        Return result
    End Function

    ''' <summary>X world values: a Date by its ticks, a Long as Date.ToBinary made it.</summary>
    Friend Shared Function Abscissas(ByVal data As Object) As List(Of Double)
        Dim result As New List(Of Double)
        If data Is Nothing Then Return result
        For Each v As Object In CType(data, IEnumerable)
            If TypeOf v Is Date Then
                result.Add(CDate(v).Ticks)
            ElseIf TypeOf v Is Long Then
                result.Add(Date.FromBinary(CLng(v)).Ticks)
            Else
                result.Add(CDbl(v))
            End If
        Next
        Return result
    End Function

    Protected Overridable Function Ordinates() As List(Of Double)
        Return Values(DataSource)
    End Function

    Public Overridable Sub GetRanges(ByRef xMin As Double, ByRef xMax As Double, ByRef yMin As Double, ByRef yMax As Double) Implements IDrawable.GetRanges
        xMin = Double.NaN : xMax = Double.NaN : yMin = Double.NaN : yMax = Double.NaN
        For Each x As Double In Abscissas(AbscissaData)
            If Double.IsNaN(xMin) OrElse x < xMin Then xMin = x
            If Double.IsNaN(xMax) OrElse x > xMax Then xMax = x
        Next
        For Each y As Double In Ordinates()
            If Double.IsNaN(yMin) OrElse y < yMin Then yMin = y
            If Double.IsNaN(yMax) OrElse y > yMax Then yMax = y
        Next
    End Sub

    Public MustOverride Sub Draw(ByVal g As Graphics, ByVal xAxis As PhysicalAxis, ByVal yAxis As PhysicalAxis) Implements IDrawable.Draw
End Class

Public Class LinePlot
    Inherits BasePlot

    Public Pen As New Pen(Color.Black, 1)

    Public Property Color() As Color
        Get
            Return Pen.Color
        End Get
        Set(ByVal value As Color)
            Pen.Color = value
        End Set
    End Property

    Public Overrides Sub Draw(ByVal g As Graphics, ByVal xAxis As PhysicalAxis, ByVal yAxis As PhysicalAxis)
        Dim xs As List(Of Double) = Abscissas(AbscissaData)
        Dim ys As List(Of Double) = Values(DataSource)
        Dim n As Integer = Math.Min(xs.Count, ys.Count)
        If n < 2 OrElse Pen.Color.A = 0 Then Return
        Dim points(n - 1) As PointF
        For i As Integer = 0 To n - 1
            points(i) = New PointF(xAxis.WorldToPhysical(xs(i)), yAxis.WorldToPhysical(ys(i)))
        Next
        g.DrawLines(Pen, points)
    End Sub
End Class

Public Class Marker
    Public Enum MarkerType
        Circle
        Diamond
    End Enum

    Public Type As MarkerType = MarkerType.Circle

    Friend Sub Draw(ByVal g As Graphics, ByVal x As Single, ByVal y As Single)
        Const r As Single = 3
        If Type = MarkerType.Diamond Then
            g.DrawPolygon(Pens.Black, New PointF() {New PointF(x, y - r), New PointF(x + r, y), New PointF(x, y + r), New PointF(x - r, y)})
        Else
            g.DrawEllipse(Pens.Black, x - r, y - r, 2 * r, 2 * r)
        End If
    End Sub
End Class

Public Class PointPlot
    Inherits BasePlot

    Public Marker As New Marker

    Public Overrides Sub Draw(ByVal g As Graphics, ByVal xAxis As PhysicalAxis, ByVal yAxis As PhysicalAxis)
        Dim xs As List(Of Double) = Abscissas(AbscissaData)
        Dim ys As List(Of Double) = Values(DataSource)
        For i As Integer = 0 To Math.Min(xs.Count, ys.Count) - 1
            Marker.Draw(g, xAxis.WorldToPhysical(xs(i)), yAxis.WorldToPhysical(ys(i)))
        Next
    End Sub
End Class

Public Class CandlePlot
    Inherits BasePlot

    Public OpenData As Object
    Public HighData As Object
    Public LowData As Object
    Public CloseData As Object
    Public Color As Color = Color.Black
    Public BullishColor As Color = Color.White
    Public BearishColor As Color = Color.Black
    Public StickWidth As Integer = 1
    Public Centered As Boolean = True

    Protected Overrides Function Ordinates() As List(Of Double)
        Dim result As List(Of Double) = Values(LowData)
        result.AddRange(Values(HighData))
        Return result
    End Function

    Public Overrides Sub Draw(ByVal g As Graphics, ByVal xAxis As PhysicalAxis, ByVal yAxis As PhysicalAxis)
        Dim xs As List(Of Double) = Abscissas(AbscissaData)
        Dim opens As List(Of Double) = Values(OpenData)
        Dim highs As List(Of Double) = Values(HighData)
        Dim lows As List(Of Double) = Values(LowData)
        Dim closes As List(Of Double) = Values(CloseData)
        Dim width As Single = Math.Max(1, StickWidth)
        Using outline As New Pen(Color)
            For i As Integer = 0 To Math.Min(Math.Min(xs.Count, opens.Count), Math.Min(Math.Min(highs.Count, lows.Count), closes.Count)) - 1
                Dim x As Single = xAxis.WorldToPhysical(xs(i))
                Dim left As Single = If(Centered, x - width / 2, x)
                Dim top As Single = yAxis.WorldToPhysical(Math.Max(opens(i), closes(i)))
                Dim bottom As Single = yAxis.WorldToPhysical(Math.Min(opens(i), closes(i)))
                g.DrawLine(outline, left + width / 2, yAxis.WorldToPhysical(highs(i)), left + width / 2, yAxis.WorldToPhysical(lows(i)))
                Using body As New SolidBrush(If(closes(i) >= opens(i), BullishColor, BearishColor))
                    g.FillRectangle(body, left, top, width, Math.Max(1, bottom - top))
                End Using
                g.DrawRectangle(outline, left, top, width, Math.Max(1, bottom - top))
            Next
        End Using
    End Sub
End Class

''' <summary>A line across the whole chart at one price; it does not widen the axes.</summary>
Public Class HorizontalLine
    Implements IDrawable

    Public Pen As New Pen(Color.Black, 1)
    Public OrdinateValue As Double

    Public Sub New(ByVal ordinateValue As Double)
        Me.OrdinateValue = ordinateValue
    End Sub

    Public Sub Draw(ByVal g As Graphics, ByVal xAxis As PhysicalAxis, ByVal yAxis As PhysicalAxis) Implements IDrawable.Draw
        Dim y As Single = yAxis.WorldToPhysical(OrdinateValue)
        g.DrawLine(Pen, xAxis.PhysicalMin.X, y, xAxis.PhysicalMax.X, y)
    End Sub

    Public Sub GetRanges(ByRef xMin As Double, ByRef xMax As Double, ByRef yMin As Double, ByRef yMax As Double) Implements IDrawable.GetRanges
        xMin = Double.NaN : xMax = Double.NaN : yMin = Double.NaN : yMax = Double.NaN
    End Sub
End Class

''' <summary>A line across the whole chart at one date (an X world value); it does not widen the axes.</summary>
Public Class VerticalLine
    Implements IDrawable

    Public Pen As New Pen(Color.Black, 1)
    Public AbscissaValue As Double

    Public Sub New(ByVal abscissaValue As Double)
        Me.AbscissaValue = abscissaValue
    End Sub

    Public Sub Draw(ByVal g As Graphics, ByVal xAxis As PhysicalAxis, ByVal yAxis As PhysicalAxis) Implements IDrawable.Draw
        Dim x As Single = xAxis.WorldToPhysical(AbscissaValue)
        g.DrawLine(Pen, x, yAxis.PhysicalMin.Y, x, yAxis.PhysicalMax.Y)
    End Sub

    Public Sub GetRanges(ByRef xMin As Double, ByRef xMax As Double, ByRef yMin As Double, ByRef yMax As Double) Implements IDrawable.GetRanges
        xMin = Double.NaN : xMax = Double.NaN : yMin = Double.NaN : yMax = Double.NaN
    End Sub
End Class

Namespace Windows

    ''' <summary>
    ''' The chart control. Each Add widens the axes to hold the plot; the axes can then be set.
    ''' The physical axis caches are those of the last paint, and Nothing before it.
    ''' </summary>
    Public Class PlotSurface2D
        Inherits System.Windows.Forms.Control

        Private ReadOnly drawables As New List(Of IDrawable)
        Private ReadOnly interactionList As New List(Of Interactions.Interaction)

        Public XAxis1 As Axis
        Public XAxis2 As Axis
        Public YAxis1 As Axis
        Public YAxis2 As Axis
        Public PhysicalXAxis1Cache As PhysicalAxis
        Public PhysicalYAxis1Cache As PhysicalAxis

        Public AutoScaleAutoGeneratedAxes As Boolean
        Public AutoScaleTitle As Boolean
        Public DateTimeToolTip As Boolean
        ''' <summary>
        ''' The legend is stored but never drawn in this stub, whereas NPlot draws the legend set on
        ''' a plot surface.
        ''' </summary>
        Public Legend As Object
        Public LegendZOrder As Integer
        ''' <summary>
        ''' The right-click menu is ignored here; NPlot shows it when the chart is right-clicked.
        ''' </summary>
        Public RightMenu As Object
        ''' <summary>
        ''' This flag is ignored in this stub, unlike NPlot's Windows surface, which shows the
        ''' pointer's world coordinates while it is set.
        ''' </summary>
        Public ShowCoordinates As Boolean
        Public SmoothingMode As SmoothingMode = SmoothingMode.None
        Public Title As String = ""
        Public TitleFont As Font = New Font("Arial", 14, FontStyle.Regular, GraphicsUnit.Pixel)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Sub Add(ByVal p As IDrawable)
            Dim xMin, xMax, yMin, yMax As Double
            p.GetRanges(xMin, xMax, yMin, yMax)
            If Not Double.IsNaN(xMin) Then
                If XAxis1 Is Nothing Then XAxis1 = New Axis
                XAxis1.Include(xMin, xMax)
            End If
            If Not Double.IsNaN(yMin) Then
                If YAxis1 Is Nothing Then YAxis1 = New Axis
                YAxis1.Include(yMin, yMax)
            End If
            drawables.Add(p)
        End Sub

        ''' <summary>
        ''' Removing a plot here leaves the axes as wide as earlier Add calls made them.
        ''' </summary>
        Public Sub Remove(ByVal p As IDrawable)
            drawables.Remove(p)
        End Sub

        ''' <summary>Removes every plot and axis.</summary>
        Public Sub Clear()
            drawables.Clear()
            XAxis1 = Nothing : XAxis2 = Nothing : YAxis1 = Nothing : YAxis2 = Nothing
            PhysicalXAxis1Cache = Nothing : PhysicalYAxis1Cache = Nothing
        End Sub

        Public Sub AddInteraction(ByVal i As Interactions.Interaction)
            interactionList.Add(i)
        End Sub

        Public Sub RemoveInteraction(ByVal i As Interactions.Interaction)
            interactionList.Remove(i)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If PhysicalXAxis1Cache Is Nothing Then Return
            For Each i As Interactions.Interaction In interactionList.ToArray()
                i.MouseMove(Me, e.Location)
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim xCache As PhysicalAxis = Nothing, yCache As PhysicalAxis = Nothing
            Draw(e.Graphics, ClientRectangle, xCache, yCache)
            PhysicalXAxis1Cache = xCache
            PhysicalYAxis1Cache = yCache
        End Sub

        ''' <summary>Draws the chart into the bounds, e.g. onto a printed page.</summary>
        Public Sub Draw(ByVal g As Graphics, ByVal bounds As Rectangle)
            Draw(g, bounds, Nothing, Nothing)
        End Sub

        Private Sub Draw(ByVal g As Graphics, ByVal bounds As Rectangle, ByRef xCache As PhysicalAxis, ByRef yCache As PhysicalAxis)
            Using back As New SolidBrush(BackColor)
                g.FillRectangle(back, bounds)
            End Using
            If XAxis1 Is Nothing OrElse YAxis1 Is Nothing OrElse Double.IsNaN(XAxis1.WorldMin) OrElse Double.IsNaN(YAxis1.WorldMin) Then Return
            g.SmoothingMode = SmoothingMode
            Dim top As Integer = bounds.Top + 10
            If Title <> "" Then
                g.DrawString(Title, TitleFont, Brushes.Black, bounds.Left + bounds.Width \ 2 - g.MeasureString(Title, TitleFont).Width / 2, bounds.Top + 2)
                top += TitleFont.Height
            End If
            Dim area As Rectangle = Rectangle.FromLTRB(bounds.Left + 70, top, bounds.Right - 70, bounds.Bottom - 25)
            If area.Width < 10 OrElse area.Height < 10 Then Return
            Dim xMin As Double = XAxis1.WorldMin, xMax As Double = XAxis1.WorldMax
            If xMax = xMin Then xMax = xMin + TimeSpan.TicksPerDay
            Dim yMin As Double = YAxis1.WorldMin, yMax As Double = YAxis1.WorldMax
            If yMax = yMin Then yMax = yMin + 1
            xCache = New PhysicalAxis(New Point(area.Left, area.Bottom), New Point(area.Right, area.Bottom), xMin, xMax)
            yCache = New PhysicalAxis(New Point(area.Left, area.Top), New Point(area.Left, area.Bottom), yMax, yMin)

            Using axisPen As New Pen(ForeColor), axisBrush As New SolidBrush(ForeColor)
                g.DrawRectangle(axisPen, area)
                For Each v As Double In XAxis1.Ticks(area.Width)
                    Dim x As Single = xCache.WorldToPhysical(v)
                    g.DrawLine(axisPen, x, area.Bottom, x, area.Bottom + 4)
                    Dim text As String = XAxis1.Label(v)
                    g.DrawString(text, Font, axisBrush, x - g.MeasureString(text, Font).Width / 2, area.Bottom + 5)
                Next
                For Each v As Double In YAxis1.Ticks(area.Height)
                    Dim y As Single = yCache.WorldToPhysical(v)
                    Dim text As String = YAxis1.Label(v)
                    Dim size As SizeF = g.MeasureString(text, Font)
                    g.DrawLine(axisPen, area.Left - 4, y, area.Left, y)
                    g.DrawString(text, Font, axisBrush, area.Left - 5 - size.Width, y - size.Height / 2)
                    If YAxis2 IsNot Nothing Then
                        g.DrawLine(axisPen, area.Right, y, area.Right + 4, y)
                        g.DrawString(text, Font, axisBrush, area.Right + 5, y - size.Height / 2)
                    End If
                Next
            End Using

            Dim state As Drawing2D.GraphicsState = g.Save()
            g.SetClip(area)
            For Each p As IDrawable In drawables
                p.Draw(g, xCache, yCache)
            Next
            g.Restore(state)
        End Sub

        Public Class Interactions

            ''' <summary>A guideline that follows the pointer over the chart, erasing where it was.</summary>
            Public MustInherit Class Interaction
                Private last As Rectangle

                Friend Sub MouseMove(ByVal surface As PlotSurface2D, ByVal location As Point)
                    If Not last.IsEmpty Then
                        surface.Invalidate(last)
                        surface.Update()
                    End If
                    last = Line(location, surface.PhysicalXAxis1Cache, surface.PhysicalYAxis1Cache)
                    If last.IsEmpty Then Return
                    Using g As Graphics = surface.CreateGraphics()
                        g.FillRectangle(Brushes.Gray, last)
                    End Using
                End Sub

                ''' <summary>Where the line through the location lies, or an empty rectangle off the chart.</summary>
                Friend MustOverride Function Line(ByVal location As Point, ByVal xAxis As PhysicalAxis, ByVal yAxis As PhysicalAxis) As Rectangle
            End Class

            Public Class VerticalGuideline
                Inherits Interaction

                Friend Overrides Function Line(ByVal location As Point, ByVal xAxis As PhysicalAxis, ByVal yAxis As PhysicalAxis) As Rectangle
                    If location.X < xAxis.PhysicalMin.X OrElse location.X > xAxis.PhysicalMax.X Then Return Rectangle.Empty
                    Return New Rectangle(location.X, yAxis.PhysicalMin.Y, 1, yAxis.PhysicalLength)
                End Function
            End Class

            Public Class HorizontalGuideline
                Inherits Interaction

                Friend Overrides Function Line(ByVal location As Point, ByVal xAxis As PhysicalAxis, ByVal yAxis As PhysicalAxis) As Rectangle
                    If location.Y < yAxis.PhysicalMin.Y OrElse location.Y > yAxis.PhysicalMax.Y Then Return Rectangle.Empty
                    Return New Rectangle(xAxis.PhysicalMin.X, location.Y, xAxis.PhysicalLength, 1)
                End Function
            End Class
        End Class
    End Class

End Namespace
