' Handles mouse input on the chart surface: a press starts a free line, a trend line, a trend's
' projection or a date-range selection, a drag extends whichever is under way, and every move also
' refreshes the price and date readouts. The handlers share state through XStart: presses that
' begin a drag set it to the press's pixel column, MouseMove draws only while it is above 0, and
' the projection branch resets it to 0. Drawn lines go into DrawingLine at index DrawingLineCount,
' and horizontal and vertical ones are mirrored in thisChart.SimpleLines at the same index. Each
' handler catches its own exceptions and passes them to ReportError.
Option Explicit On

Imports System.Drawing.Drawing2D

Partial Public Class Main

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds drawn lines of mixed NPlot types (LinePlot, HorizontalLine, VerticalLine); slot 0
    ''' stays empty because StartLine raises the count before resizing.
    ''' </summary>
    Private DrawingLine() As Object
    ''' <summary>
    ''' Index of the newest entry in DrawingLine, which is also the upper bound the array is resized
    ''' to.
    ''' </summary>
    Private DrawingLineCount As Integer
    ''' <summary>
    ''' Pixel column where the current drag began or last painted; above 0 means MouseMove should
    ''' draw, 0 means no drag.
    ''' </summary>
    Private XStart As Double
    ''' <summary>
    ''' Press point of the line being drawn, in surface client pixels.
    ''' </summary>
    Private pStart As Point
    Private VG As NPlot.Windows.PlotSurface2D.Interactions.VerticalGuideline
    Private HG As NPlot.Windows.PlotSurface2D.Interactions.HorizontalGuideline
    ''' <summary>
    ''' While set, presses and drags select a date span instead of drawing.
    ''' </summary>
    Private DateRangeSelect As Boolean
    Private DateRangeStart, DateRangeEnd As Date

#Region "Surface Controls Handlers"

    Private Sub Surface_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Surface.MouseDown
        Try
            If e.Button = System.Windows.Forms.MouseButtons.Right Then Exit Sub
            ' Every branch below converts pixels through the cached axes, so presses before the
            ' first plot are ignored.
            If Surface.PhysicalXAxis1Cache Is Nothing Then Exit Sub

            Dim clickLoc As Point = e.Location
            If DateRangeSelect Then
                XStart = clickLoc.X
                ' The old vertical guideline is removed before a fresh one is added, so only one
                ' follows the cursor during the selection.
                Surface.RemoveInteraction(VG)
                VG = New NPlot.Windows.PlotSurface2D.Interactions.VerticalGuideline
                Surface.AddInteraction(VG)
                DateRangeStart = CDate(GetDate(Surface, clickLoc))
                Surface.Refresh()
                Exit Sub
            End If

            Select Case ChartSetting.DrawingTool
                Case DrawingTools.Line
                    StartLine()

                Case DrawingTools.Trend1
                    Trend1.Name = "Trend1"
                    ' Once a trend is complete, the next press begins a new trend line instead of
                    ' setting a projection.
                    If Trend1.Drawn = True Then
                        StartTrendLine(Trend1, e)
                        Exit Sub
                    End If

                    Surface.RemoveInteraction(VG)
                    Surface.RemoveInteraction(HG)

                    ' The Y world value at the press is rounded to the chart's decimals, e.g.
                    ' 1.234567 with 4 places becomes 1.2346.
                    Dim clickValue As Double = Surface.PhysicalYAxis1Cache.PhysicalToWorld(clickLoc, False)
                    clickValue = Math.Round(clickValue, ChartSetting.DecimalPlaces)

                    Trend1.ProjLine = New NPlot.LinePlot
                    ' The projection runs from the trend's LineEnd to the press; X world values
                    ' are date binary values, so they are cast to Long and read back with
                    ' Date.FromBinary.
                    Trend1.ProjLine.DataSource = New Double() {Surface.PhysicalYAxis1Cache.PhysicalToWorld(Trend1.LineEnd, False), clickValue}
                    Trend1.ProjLine.AbscissaData = New Date() {Date.FromBinary(CLng(Surface.PhysicalXAxis1Cache.PhysicalToWorld(Trend1.LineEnd, False))), Date.FromBinary(CLng(Surface.PhysicalXAxis1Cache.PhysicalToWorld(clickLoc, False)))}
                    Trend1.ProjLine.Color = Trend1.TrendLine.Color
                    Trend1.ProjLine.Pen.Width = Trend1.TrendLine.Pen.Width
                    Trend1.ProjMidPt = clickLoc
                    Trend1.ProjPrice = clickValue

                    ' The projection point and price are copied into thisChart.FirstTrend so the
                    ' chart's record matches the plot.
                    thisChart.FirstTrend.ProjMidPt = Trend1.ProjMidPt
                    thisChart.FirstTrend.ProjPrice = Trend1.ProjPrice
                    thisChart.FirstTrend.StartingPt = clickLoc

                    DrawProjectionLines(Trend1, clickLoc, clickValue, False)
                    Surface.Add(Trend1.ProjLine)

                    ' Resetting XStart stops MouseMove from treating later moves as a drag of this
                    ' trend.
                    XStart = 0
                    Surface.Refresh()

                    ' ArcsDrawn is cleared first so it stays False when the arcs setting is off.
                    Trend1.ArcsDrawn = False
                    If ChartSetting.Trend1DrawArcs Then
                        RedrawArcs()
                        Trend1.ArcsDrawn = True
                    End If

                    Trend1.Drawn = True

                    ' The window title shows the latest quote; a positive Change gets a "+" prefix
                    ' (1.5 shows as "+1.5"), while a negative one keeps its own minus sign and
                    ' zero shows as 0.
                    frmParent.Text = thisChart.curTicker.LastTradeDate & " [" & thisChart.curTicker.LastTrade & " " & IIf(thisChart.curTicker.Change > 0, "+" & thisChart.curTicker.Change, thisChart.curTicker.Change) & " at " & thisChart.curTicker.LastTradeTime & "] [Open " & thisChart.curTicker.LastOpen & "] [Low " & thisChart.curTicker.LastLow & "] [High " & thisChart.curTicker.LastHigh & "]"

                ' Same steps as Trend1, but the record goes to SecondTrend, and arcs are redrawn
                ' only when Trend1 has them, without changing ArcsDrawn.
                Case DrawingTools.Trend2
                    Trend2.Name = "Trend2"
                    If Trend2.Drawn = True Then
                        StartTrendLine(Trend2, e)
                        Exit Sub
                    End If

                    Surface.RemoveInteraction(VG)
                    Surface.RemoveInteraction(HG)

                    Dim clickValue As Double = Surface.PhysicalYAxis1Cache.PhysicalToWorld(clickLoc, False)
                    clickValue = Math.Round(clickValue, ChartSetting.DecimalPlaces)

                    Trend2.ProjLine = New NPlot.LinePlot
                    Trend2.ProjLine.DataSource = New Double() {Surface.PhysicalYAxis1Cache.PhysicalToWorld(Trend2.LineEnd, False), clickValue}
                    Trend2.ProjLine.AbscissaData = New Date() {Date.FromBinary(CLng(Surface.PhysicalXAxis1Cache.PhysicalToWorld(Trend2.LineEnd, False))), Date.FromBinary(CLng(Surface.PhysicalXAxis1Cache.PhysicalToWorld(clickLoc, False)))}
                    Trend2.ProjLine.Color = Trend2.TrendLine.Color
                    Trend2.ProjLine.Pen.Width = Trend2.TrendLine.Pen.Width
                    Trend2.ProjMidPt = clickLoc
                    Trend2.ProjPrice = clickValue

                    thisChart.SecondTrend.ProjMidPt = Trend2.ProjMidPt
                    thisChart.SecondTrend.ProjPrice = Trend2.ProjPrice
                    thisChart.SecondTrend.StartingPt = clickLoc

                    DrawProjectionLines(Trend2, clickLoc, clickValue, False)
                    Surface.Add(Trend2.ProjLine)

                    XStart = 0
                    Surface.Refresh()
                    If Trend1.ArcsDrawn Then RedrawArcs()
                    Trend2.Drawn = True

                    frmParent.Text = thisChart.curTicker.LastTradeDate & " [" & thisChart.curTicker.LastTrade & " " & IIf(thisChart.curTicker.Change > 0, "+" & thisChart.curTicker.Change, thisChart.curTicker.Change) & " at " & thisChart.curTicker.LastTradeTime & "] [Open " & thisChart.curTicker.LastOpen & "] [Low " & thisChart.curTicker.LastLow & "] [High " & thisChart.curTicker.LastHigh & "]"
            End Select
        Catch ex As Exception
            ReportError("Main Surface MouseDown", ex)
        End Try
    End Sub

    Private Sub Surface_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Surface.MouseHover
        ' Hovering repaints the arcs when Trend1 has them.
        If Trend1.ArcsDrawn Then RedrawArcs()
    End Sub

    Private Sub Surface_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Surface.MouseLeave
        ' Leaving the surface ends any line in progress through StopLine.
        StopLine()
    End Sub

    Private Sub Surface_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Surface.MouseMove
        Try
            ' The Y axis cache is needed both for range painting and for the readouts.
            If Surface.PhysicalYAxis1Cache Is Nothing Then Exit Sub
            If XStart > 0 Then
                If DateRangeSelect Then
                    Dim clickLoc As Point = e.Location
                    Dim curBrush As SolidBrush = New SolidBrush(Color.FromArgb(98, 35, 55, 155))
                    DateRangeEnd = CDate(GetDate(Surface, clickLoc))
                    ' A span of more than 10 days, e.g. 11, ends range mode and replots the data
                    ' as an hourly chart.
                    If DateDiff(DateInterval.Day, DateRangeStart, DateRangeEnd) > 10 Then
                        DateRangeSelect = False
                        XStart = 0
                        thisChart.curTicker.Period = aPeriod.Hourly
                        FillFXArray()
                        PlotFXHourlyChart()
                        Exit Sub
                    End If
                    Dim rangeGraphics As Graphics = Surface.CreateGraphics
                    ' The rectangle spans from XStart to the cursor across the full Y axis height,
                    ' with alpha 98 so the chart shows through; it is painted straight onto the
                    ' control with CreateGraphics, not added as a plot.
                    rangeGraphics.FillRectangle(curBrush, CInt(XStart), Surface.PhysicalYAxis1Cache.PhysicalMin.Y, CInt(clickLoc.X - XStart), Surface.PhysicalYAxis1Cache.PhysicalLength)
                    rangeGraphics.Dispose()
                    curBrush.Dispose()
                    ' Advancing XStart makes the next move paint only the new strip.
                    XStart = clickLoc.X
                Else
                    Select Case ChartSetting.DrawingTool
                        Case DrawingTools.Line
                            DrawLine()
                        Case DrawingTools.Trend1
                            ' Trend1 gets a new Pen on each move, while Trend2 only changes the
                            ' width of its existing pen; either way the width follows the
                            ' thick-line setting, 2 or 1.
                            Trend1.TrendLine.Pen = New Pen(Trend1.TrendLine.Color, CSng(IIf(ChartSetting.Trend1LineThick, 2, 1)))
                            DrawTrendLine(Trend1.TrendLine)
                        Case DrawingTools.Trend2
                            Trend2.TrendLine.Pen.Width = CSng(IIf(ChartSetting.Trend2LineThick, 2, 1))
                            DrawTrendLine(Trend2.TrendLine)
                    End Select
                End If
            End If

            ' The readouts use the current cursor position converted to client pixels, not the
            ' event's location.
            Dim pt As Point = Surface.PointToClient(System.Windows.Forms.Control.MousePosition)

            If ChartSetting.Coordinates Then
                STPrice.Text = GetPrice(Surface, pt)
                STPrice.Visible = True
            Else
                STPrice.Visible = False
                STPrice.Text = ""
            End If

            If ChartSetting.Coordinates Then
                Dim ddate As String = GetDate(Surface, pt)
                STdate.Visible = True
                ' The date string is parsed with CDate and shown as abbreviated month name, day,
                ' comma and year.
                STdate.Text = MonthName(CDate(ddate).Month, True) & " " & CDate(ddate).Day & ", " & CDate(ddate).Year
            Else
                STdate.Text = ""
                STdate.Visible = False
            End If
        Catch ex As Exception
            ReportError("Main Surface MouseMove", ex)
        End Try
    End Sub

#End Region

#Region "Line Functions"

    ''' <summary>
    ''' Starts a new line for the trend at the pressed point; the trend's Fibonacci lines are
    ''' cleared first.
    ''' </summary>
    Sub StartTrendLine(ByVal curTrend As aTrend, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            ClearFibs(curTrend)
            pStart = e.Location
            ' A nonzero XStart makes MouseMove start extending this trend line.
            XStart = pStart.X
            curTrend.TrendLine = New NPlot.LinePlot
            ' Width 2 applies only until the first move, when MouseMove resets it from the
            ' thick-line setting.
            curTrend.TrendLine.Pen.Width = 2
            curTrend.TrendLine.Color = TSbtnLineColor.BackColor
            curTrend.LineStart = pStart
            curTrend.StartingDate = GetDate(Surface, e.Location)
            curTrend.StartingPrice = GetPrice(Surface, e.Location)
        Catch ex As Exception
            ReportError("Main StartTrendLine", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a line of the selected type at the cursor: trend lines wait for the drag, while
    ''' horizontal and vertical lines are placed and plotted at once.
    ''' </summary>
    Sub StartLine()
        Try
            ' The start point comes from the current cursor position rather than from the press
            ' event.
            pStart = Surface.PointToClient(System.Windows.Forms.Control.MousePosition)

            ' Presses left of the ticker's StartDate return before any slot is allocated, so the
            ' count does not change.
            If Date.FromBinary(CLng(Surface.PhysicalXAxis1Cache.PhysicalToWorld(pStart, False))) < thisChart.curTicker.StartDate Then Exit Sub

            ' The count is raised before the ReDim, so the first line lands at index 1.
            DrawingLineCount += 1
            ReDim Preserve DrawingLine(DrawingLineCount)

            TSClrLastLine.Visible = True

            Select Case ChartSetting.LineType
                Case LineTypes.Trend
                    ' The trend plot is stored but not yet added to the surface; XStart marks the
                    ' drag start so DrawLine can extend it on each move.
                    Dim curTrend As New NPlot.LinePlot
                    curTrend.Pen.Width = CSng(IIf(ChartSetting.LineThick, 2, 1))
                    curTrend.Color = TSbtnLineColor.BackColor
                    DrawingLine(DrawingLineCount) = curTrend
                    curTrend = Nothing
                    XStart = pStart.X

                Case LineTypes.Horizontal
                    ' The horizontal line sits at the Y world value of the press and is plotted
                    ' immediately, with no drag.
                    Dim curLine As New NPlot.HorizontalLine(Surface.PhysicalYAxis1Cache.PhysicalToWorld(pStart, False))
                    curLine.Pen.Width = CSng(IIf(ChartSetting.LineThick, 2, 1))
                    curLine.Pen.Color = TSbtnLineColor.BackColor
                    DrawingLine(DrawingLineCount) = curLine
                    Surface.Add(DrawingLine(DrawingLineCount))

                    ' SimpleLines is resized to the same bound so its index matches DrawingLine,
                    ' and it records the line's value, thickness and colour.
                    ReDim Preserve thisChart.SimpleLines(DrawingLineCount)
                    With thisChart
                        .SimpleLines(DrawingLineCount).Horizontal = True
                        .SimpleLines(DrawingLineCount).LocValue = curLine.OrdinateValue
                        .SimpleLines(DrawingLineCount).Thick = ChartSetting.LineThick
                        .SimpleLines(DrawingLineCount).color = curLine.Pen.Color
                    End With
                    curLine = Nothing
                    Surface.Refresh()
                Case LineTypes.Vertical
                    ' The vertical line sits at the X world value of the press and is recorded the
                    ' same way, with LocValue taken from AbscissaValue.
                    Dim curLine As New NPlot.VerticalLine(Surface.PhysicalXAxis1Cache.PhysicalToWorld(pStart, False))
                    curLine.Pen.Width = CSng(IIf(ChartSetting.LineThick, 2, 1))
                    curLine.Pen.Color = TSbtnLineColor.BackColor
                    DrawingLine(DrawingLineCount) = curLine
                    Surface.Add(DrawingLine(DrawingLineCount))

                    ReDim Preserve thisChart.SimpleLines(DrawingLineCount)
                    With thisChart
                        .SimpleLines(DrawingLineCount).Vertical = True
                        .SimpleLines(DrawingLineCount).LocValue = curLine.AbscissaValue
                        .SimpleLines(DrawingLineCount).Thick = ChartSetting.LineThick
                        .SimpleLines(DrawingLineCount).color = curLine.Pen.Color
                    End With
                    curLine = Nothing
                    Surface.Refresh()
            End Select
        Catch ex As Exception
            ReportError("Main StartLine", ex)
        End Try
    End Sub

#End Region

End Class
