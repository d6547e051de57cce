Imports System.Drawing.Drawing2D

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>The Fibonacci ratios of FibLines(0) to FibLines(4).</summary>
    Private ReadOnly FibRatios() As Double = {0.786, 0.618, 0.5, 0.382, 0.236}
    ''' <summary>The first of the cluster locations that the trend being drawn adds.</summary>
    Private firstNewCluster As Integer

#Region " Drawing Tools "

    Private Sub DrawingTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrawNothing.Click, DrawLineTS.Click, DrawTrend1TS.Click, DrawTrend2TS.Click
        ChartSetting.DrawingTool = CType(CInt(sender.Tag), DrawingTools)
        SaveDrawingSettings()
    End Sub

    Private Sub LineType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrawAnyLine.Click, DrawVertLine.Click, DrawHorizLine.Click
        ChartSetting.DrawingTool = DrawingTools.Line
        ChartSetting.LineType = CType(CInt(sender.Tag), LineTypes)
        SaveDrawingSettings()
    End Sub

    Private Sub TrendMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSRetrace1.Click, TSRetraceWithArcs.Click, TSRetraceFans.Click, TSRetraceFansWithArcs.Click, TSProject1.Click, TSRetrace2.Click, TSProject2.Click
        If sender Is TSRetrace2 OrElse sender Is TSProject2 Then
            ChartSetting.DrawingTool = DrawingTools.Trend2
            ChartSetting.Trend2DrawMode = IIf(sender Is TSProject2, DrawMode.Projections, DrawMode.Retracements)
        Else
            ChartSetting.DrawingTool = DrawingTools.Trend1
            If sender Is TSProject1 Then
                ChartSetting.Trend1DrawMode = DrawMode.Projections
            ElseIf sender Is TSRetraceFans OrElse sender Is TSRetraceFansWithArcs Then
                ChartSetting.Trend1DrawMode = DrawMode.Fans
            Else
                ChartSetting.Trend1DrawMode = DrawMode.Retracements
            End If
            ChartSetting.Trend1DrawArcs = sender Is TSRetraceWithArcs OrElse sender Is TSRetraceFansWithArcs
        End If
        SaveDrawingSettings()
    End Sub

    Private Sub TSbtnLineColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnLineColor.Click
        ColorDialog1.Color = TSbtnLineColor.BackColor
        If ColorDialog1.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        TSbtnLineColor.BackColor = ColorDialog1.Color
        SaveDrawingSettings()
    End Sub

    ''' <summary>Thin or thick lines for the drawing tool in use.</summary>
    Private Sub Thickness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThinToolStripMenuItem.Click, ThickToolStripMenuItem.Click
        Dim thick As Boolean = sender Is ThickToolStripMenuItem
        Select Case ChartSetting.DrawingTool
            Case DrawingTools.Trend1 : ChartSetting.Trend1LineThick = thick
            Case DrawingTools.Trend2 : ChartSetting.Trend2LineThick = thick
            Case Else : ChartSetting.LineThick = thick
        End Select
        TSsplitThin.Text = IIf(thick, "Thick", "Thin")
        SaveDrawingSettings()
    End Sub

#End Region

#Region " Lines "

    Private Sub Surface_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Surface.MouseUp
        StopLine()
    End Sub

    ''' <summary>Stretches the simple line being drawn to the pointer.</summary>
    Private Sub DrawLine()
        DrawTrendLine(CType(DrawingLine(DrawingLineCount), NPlot.LinePlot))
    End Sub

    ''' <summary>Stretches a line from where the drag started to the pointer.</summary>
    Private Sub DrawTrendLine(ByVal Line As NPlot.LinePlot)
        Dim pt As Point = Surface.PointToClient(System.Windows.Forms.Control.MousePosition)
        Line.DataSource = New Double() {Surface.PhysicalYAxis1Cache.PhysicalToWorld(pStart, False), Surface.PhysicalYAxis1Cache.PhysicalToWorld(pt, False)}
        Line.AbscissaData = New Date() {CDate(GetDate(Surface, pStart)), CDate(GetDate(Surface, pt))}
        Surface.Remove(Line)
        Surface.Add(Line)
        Surface.Refresh()
    End Sub

    ''' <summary>
    ''' Ends the line being drawn at the pointer: a simple line is kept with the chart, and a trend
    ''' line gets the levels its mode asks for.
    ''' </summary>
    Private Sub StopLine()
        Try
            If XStart = 0 Then Exit Sub
            XStart = 0
            If DateRangeSelect Then Exit Sub
            Dim pEnd As Point = Surface.PointToClient(System.Windows.Forms.Control.MousePosition)
            Select Case ChartSetting.DrawingTool
                Case DrawingTools.Line
                    Dim curLine As NPlot.LinePlot = CType(DrawingLine(DrawingLineCount), NPlot.LinePlot)
                    DrawTrendLine(curLine)
                    ReDim Preserve thisChart.SimpleLines(DrawingLineCount)
                    With thisChart.SimpleLines(DrawingLineCount)
                        .StartDate = curLine.AbscissaData(0)
                        .StartPrice = curLine.DataSource(0)
                        .EndDate = curLine.AbscissaData(1)
                        .EndPrice = curLine.DataSource(1)
                        .Thick = ChartSetting.LineThick
                        .color = curLine.Color
                    End With
                Case DrawingTools.Trend1, DrawingTools.Trend2
                    Dim trend As aTrend = IIf(ChartSetting.DrawingTool = DrawingTools.Trend1, Trend1, Trend2)
                    Dim saved As Trendline = IIf(ChartSetting.DrawingTool = DrawingTools.Trend1, thisChart.FirstTrend, thisChart.SecondTrend)
                    DrawTrendLine(trend.TrendLine)
                    trend.LineEnd = pEnd
                    trend.EndingPrice = trend.TrendLine.DataSource(1)
                    With saved
                        .StartingDate = trend.TrendLine.AbscissaData(0)
                        .StartingPrice = trend.TrendLine.DataSource(0)
                        .EndingDate = trend.TrendLine.AbscissaData(1)
                        .EndingPrice = trend.EndingPrice
                        .Color = trend.TrendLine.Color
                        .Thick = trend.TrendLine.Pen.Width > 1
                        .ProjPrice = 0
                    End With
                    DrawTrendLevels(trend)
            End Select
        Catch ex As Exception
            ReportError("Main StopLine", ex)
        End Try
    End Sub

    ''' <summary>Draws a kept simple line on the chart again.</summary>
    Private Sub AddSimpleLine(ByVal Line As Simpleline)
        Dim plot As Object
        If Line.Horizontal Then
            plot = New NPlot.HorizontalLine(Line.LocValue)
        ElseIf Line.Vertical Then
            plot = New NPlot.VerticalLine(Line.LocValue)
        Else
            plot = New NPlot.LinePlot
            plot.DataSource = New Double() {Line.StartPrice, Line.EndPrice}
            plot.AbscissaData = New Date() {Line.StartDate, Line.EndDate}
        End If
        plot.Pen = New Pen(Line.color, CSng(IIf(Line.Thick, 2, 1)))
        DrawingLineCount += 1
        ReDim Preserve DrawingLine(DrawingLineCount)
        ReDim Preserve thisChart.SimpleLines(DrawingLineCount)
        DrawingLine(DrawingLineCount) = plot
        thisChart.SimpleLines(DrawingLineCount) = Line
        Surface.Add(plot)
        TSClrLastLine.Visible = True
    End Sub

    Private Sub TSClrLastLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSClrLastLine.Click
        If DrawingLineCount = 0 Then Exit Sub
        Surface.Remove(DrawingLine(DrawingLineCount))
        DrawingLineCount -= 1
        ReDim Preserve DrawingLine(DrawingLineCount)
        If thisChart.SimpleLines.GetUpperBound(0) > DrawingLineCount Then ReDim Preserve thisChart.SimpleLines(DrawingLineCount)
        TSClrLastLine.Visible = DrawingLineCount > 0
        Surface.Refresh()
    End Sub

    Private Sub TSClearAllLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSClearAllLines.Click
        For i As Integer = 1 To DrawingLineCount
            Surface.Remove(DrawingLine(i))
        Next
        DrawingLineCount = 0
        ReDim DrawingLine(0)
        ReDim thisChart.SimpleLines(0)
        TSClrLastLine.Visible = False
        Surface.Refresh()
    End Sub

    ''' <summary>The clear buttons are shown with their separators, and Clear All with Clear Last.</summary>
    Private Sub ClearButton_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSClrLastLine.VisibleChanged, TSClearTrend1.VisibleChanged, TSClearTrend2.VisibleChanged
        If sender Is TSClrLastLine Then
            CLRSeparator.Visible = TSClrLastLine.Available
            TSClearAllLines.Visible = TSClrLastLine.Available
            CASeparator.Visible = TSClrLastLine.Available
        ElseIf sender Is TSClearTrend1 Then
            Trend1Separator.Visible = TSClearTrend1.Available
        Else
            Trend2Separator.Visible = TSClearTrend2.Available
        End If
    End Sub

#End Region

#Region " Trends "

    ''' <summary>The status bar labels of a trend's five levels, in the order of FibLines.</summary>
    Private Function FibLabels(ByVal Trend As aTrend) As ToolStripStatusLabel()
        If Trend Is Trend1 Then Return New ToolStripStatusLabel() {STFib1786, STFib1618, STFib150, STFib1382, STFib1236}
        Return New ToolStripStatusLabel() {STFib2786, STFib2618, STFib250, STFib2382, STFib2236}
    End Function

    ''' <summary>The screen point of a date and price on the chart.</summary>
    Private Function ChartPoint(ByVal AtDate As Date, ByVal Price As Double) As Point
        Return New Point(CInt(Surface.PhysicalXAxis1Cache.WorldToPhysical(AtDate.Ticks, False).X), CInt(Surface.PhysicalYAxis1Cache.WorldToPhysical(Price, False).Y))
    End Function

    ''' <summary>The point at this fraction of the line, measured back from its end.</summary>
    Private Function GetLoc(ByVal LineStart As Point, ByVal LineEnd As Point, ByVal Ratio As Double) As Point
        Return New Point(CInt(LineEnd.X - (LineEnd.X - LineStart.X) * Ratio), CInt(LineEnd.Y - (LineEnd.Y - LineStart.Y) * Ratio))
    End Function

    ''' <summary>The retracement level of a move from StartPrice to EndPrice: the end less this fraction of the move.</summary>
    Private Function GetLocation(ByVal StartPrice As Double, ByVal EndPrice As Double, ByVal Ratio As Double) As Double
        Return EndPrice - (EndPrice - StartPrice) * Ratio
    End Function

    ''' <summary>Takes a trend's line, levels and projection off the chart, and its levels off the status bar.</summary>
    Private Sub ClearFibs(ByVal Trend As aTrend)
        For i As Integer = 0 To 4
            If Trend.FibLines(i) IsNot Nothing Then Surface.Remove(Trend.FibLines(i))
            Trend.FibLines(i) = Nothing
        Next
        If Trend.TrendLine IsNot Nothing Then Surface.Remove(Trend.TrendLine)
        If Trend.ProjLine IsNot Nothing Then Surface.Remove(Trend.ProjLine)
        Trend.ProjLine = Nothing
        Trend.ArcsDrawn = False
        For Each label As ToolStripStatusLabel In FibLabels(Trend)
            label.Visible = False
        Next
    End Sub

    ''' <summary>Draws the levels a finished trend line's mode asks for.</summary>
    Private Sub DrawTrendLevels(ByVal Trend As aTrend)
        Dim isFirst As Boolean = Trend Is Trend1
        Dim mode As DrawMode = IIf(isFirst, ChartSetting.Trend1DrawMode, ChartSetting.Trend2DrawMode)
        If isFirst Then firstNewCluster = thisChart.ClusterLocations.GetUpperBound(0) + 1
        Select Case mode
            Case DrawMode.Retracements : DrawFibLines(Trend)
            Case DrawMode.Fans : DrawFibFans(Trend)
        End Select
        ' The next click draws the projection, or the arcs, when the mode has them.
        Trend.Drawn = Not (mode = DrawMode.Projections OrElse (isFirst AndAlso ChartSetting.Trend1DrawArcs))
        If isFirst Then
            TSClearTrend1.Visible = True
            TweakTrend1ToolStripMenuItem.Enabled = True
        Else
            TSClearTrend2.Visible = True
            TweakTrend2ToolStripMenuItem.Enabled = True
        End If
        Surface.Refresh()
    End Sub

    ''' <summary>Draws fans from the trend's start through each retracement level at its end, on to the end of the chart.</summary>
    Private Sub DrawFibFans(ByVal Trend As aTrend)
        Dim startDate As Date = Trend.TrendLine.AbscissaData(0)
        Dim endDate As Date = Trend.TrendLine.AbscissaData(1)
        Dim t1 As Double = Math.Round(CDbl(Trend.TrendLine.DataSource(0)), ChartSetting.DecimalPlaces)
        Dim t2 As Double = Math.Round(CDbl(Trend.TrendLine.DataSource(1)), ChartSetting.DecimalPlaces)
        If endDate = startDate Then Exit Sub
        For i As Integer = 0 To 4
            Dim level As Double = GetLocation(t1, t2, FibRatios(i))
            DrawLevel(Trend, i, startDate, t1, t1 + (level - t1) * (ChartMax - startDate).Ticks / (endDate - startDate).Ticks, level)
        Next
    End Sub

    ''' <summary>
    ''' Draws a trend's level i as a line from a date and price to a price at the end of the chart,
    ''' and shows the level in the trend's status bar label.
    ''' </summary>
    Private Sub DrawLevel(ByVal Trend As aTrend, ByVal i As Integer, ByVal FromDate As Date, ByVal FromPrice As Double, ByVal ToPrice As Double, ByVal Level As Double)
        If Trend.FibLines(i) IsNot Nothing Then Surface.Remove(Trend.FibLines(i))
        Trend.FibLines(i) = New NPlot.LinePlot()
        Trend.FibLines(i).Pen.Color = Trend.TrendLine.Color
        Trend.FibLines(i).DataSource = New Double() {FromPrice, ToPrice}
        Trend.FibLines(i).AbscissaData = New Date() {FromDate, ChartMax}
        Surface.Add(Trend.FibLines(i))
        Dim label As ToolStripStatusLabel = FibLabels(Trend)(i)
        label.BackColor = Color.White
        label.ForeColor = Trend.TrendLine.Color
        label.Text = Math.Round(Level, ChartSetting.DecimalPlaces)
        label.Visible = True
    End Sub

    ''' <summary>
    ''' Draws a projection trend's levels: the trend's move times each ratio, added to the projection
    ''' price, from the projection point to the end of the chart. Redraw builds the projection line
    ''' from the trend's end to that point again.
    ''' </summary>
    Private Sub DrawProjectionLines(ByVal Trend As aTrend, ByVal MidPt As Point, ByVal ProjPrice As Double, ByVal Redraw As Boolean)
        Dim isFirst As Boolean = Trend Is Trend1
        Dim projDate As Date = CDate(GetDate(Surface, MidPt))
        If isFirst Then thisChart.FirstTrend.ProjDate = projDate Else thisChart.SecondTrend.ProjDate = projDate
        If Redraw Then
            Trend.ProjLine = New NPlot.LinePlot
            Trend.ProjLine.DataSource = New Double() {Trend.EndingPrice, ProjPrice}
            Trend.ProjLine.AbscissaData = New Date() {Trend.TrendLine.AbscissaData(1), projDate}
            Trend.ProjLine.Pen = New Pen(Trend.TrendLine.Color, Trend.TrendLine.Pen.Width)
            Surface.Add(Trend.ProjLine)
        End If
        If IIf(isFirst, ChartSetting.Trend1DrawMode, ChartSetting.Trend2DrawMode) <> DrawMode.Projections Then Exit Sub
        For i As Integer = 0 To 4
            Dim level As Double = Math.Round(ProjPrice + (Trend.EndingPrice - Trend.StartingPrice) * FibRatios(i), ChartSetting.DecimalPlaces)
            DrawLevel(Trend, i, projDate, level, level, level)
        Next
    End Sub

    ''' <summary>
    ''' Draws Trend1's eight arcs around its projection point, at its click and again after a repaint
    ''' erased them: the first radius is the first value of FibLines(0), and each later one is 1.618
    ''' times the one before.
    ''' </summary>
    Private Sub RedrawArcs()
        If Trend1.FibLines(0) Is Nothing Then Exit Sub
        Using arcs As Graphics = Surface.CreateGraphics, arcPen As New Pen(Trend1.TrendLine.Color, 1)
            arcs.SmoothingMode = SmoothingMode.HighQuality
            Dim radius As Single = CSng(Trend1.FibLines(0).DataSource(0))
            For i As Integer = 1 To 8
                arcs.DrawEllipse(arcPen, Trend1.ProjMidPt.X - radius, Trend1.ProjMidPt.Y - radius, radius * 2, radius * 2)
                radius = CSng(radius * 1.618)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Marks a cluster where a level comes within a hundredth of the chart's price range of a level
    ''' of an earlier trend, and keeps the level for the trends to come.
    ''' </summary>
    Private Sub DrawCluster(ByVal Price As Double)
        Dim tolerance As Double = (thisChart.curTicker.HighestPoint - thisChart.curTicker.LowestPoint) * 0.01
        For i As Integer = 1 To Math.Min(firstNewCluster, thisChart.ClusterLocations.Length) - 1
            If Math.Abs(thisChart.ClusterLocations(i) - Price) <= tolerance Then
                Dim marker As New NPlot.PointPlot
                marker.Marker.Type = NPlot.Marker.MarkerType.Diamond
                marker.DataSource = New Double() {Price}
                marker.AbscissaData = New Date() {ChartMax}
                ReDim Preserve Clusters(Clusters.GetUpperBound(0) + 1)
                Clusters(Clusters.GetUpperBound(0)) = marker
                Surface.Add(marker)
                TSBtnClearClusters.Visible = True
                Exit For
            End If
        Next
        ReDim Preserve thisChart.ClusterLocations(thisChart.ClusterLocations.GetUpperBound(0) + 1)
        thisChart.ClusterLocations(thisChart.ClusterLocations.GetUpperBound(0)) = Price
    End Sub

    Private Sub TSBtnClearClusters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBtnClearClusters.Click
        For i As Integer = 1 To Clusters.GetUpperBound(0)
            Surface.Remove(Clusters(i))
        Next
        ReDim Clusters(0)
        ReDim thisChart.ClusterLocations(0)
        firstNewCluster = 0
        TSBtnClearClusters.Visible = False
        Surface.Refresh()
    End Sub

    ''' <summary>Marks in the status bar the level of Trend1 and the level of Trend2 that lie closest together.</summary>
    Private Sub MarkClosestFibs()
        Dim closest As Double = Double.MaxValue
        Dim first, second As Integer
        For i As Integer = 0 To 4
            For j As Integer = 0 To 4
                If Trend1.FibLines(i) Is Nothing OrElse Trend2.FibLines(j) Is Nothing Then Continue For
                Dim distance As Double = Math.Abs(Trend1.FibLines(i).DataSource(0) - Trend2.FibLines(j).DataSource(0))
                If distance < closest Then
                    closest = distance
                    first = i
                    second = j
                End If
            Next
        Next
        If closest = Double.MaxValue Then Exit Sub
        FibLabels(Trend1)(first).BackColor = Color.Yellow
        FibLabels(Trend2)(second).BackColor = Color.Yellow
    End Sub

    Private Sub TSClearTrend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSClearTrend1.Click, TSClearTrend2.Click
        Dim first As Boolean = sender Is TSClearTrend1
        Dim trend As aTrend = IIf(first, Trend1, Trend2)
        ClearFibs(trend)
        trend.Drawn = True
        If first Then thisChart.FirstTrend = New Trendline Else thisChart.SecondTrend = New Trendline
        CType(sender, ToolStripItem).Visible = False
        If first Then TweakTrend1ToolStripMenuItem.Enabled = False Else TweakTrend2ToolStripMenuItem.Enabled = False
        Surface.Refresh()
    End Sub

    ''' <summary>Draws a trend from the dates and prices its saved form holds, with its levels and projection.</summary>
    Private Sub PlaceTrend(ByVal Trend As aTrend, ByVal Saved As Trendline)
        Dim tool As DrawingTools = ChartSetting.DrawingTool
        Dim isFirst As Boolean = Trend Is Trend1
        ' DrawFibLines writes to the status bar labels of the trend of the drawing tool.
        ChartSetting.DrawingTool = IIf(isFirst, DrawingTools.Trend1, DrawingTools.Trend2)
        Try
            ClearFibs(Trend)
            Trend.Name = IIf(isFirst, "Trend1", "Trend2")
            Trend.StartingDate = Saved.StartingDate
            Trend.StartingPrice = Saved.StartingPrice
            Trend.EndingPrice = Saved.EndingPrice
            Trend.ProjPrice = Saved.ProjPrice
            Trend.TrendLine = New NPlot.LinePlot
            Trend.TrendLine.Pen = New Pen(Saved.Color, CSng(IIf(Saved.Thick, 2, 1)))
            Trend.TrendLine.DataSource = New Double() {Saved.StartingPrice, Saved.EndingPrice}
            Trend.TrendLine.AbscissaData = New Date() {Saved.StartingDate, Saved.EndingDate}
            Surface.Add(Trend.TrendLine)
            Surface.Refresh()
            Trend.LineStart = ChartPoint(Saved.StartingDate, Saved.StartingPrice)
            Trend.LineEnd = ChartPoint(Saved.EndingDate, Saved.EndingPrice)
            DrawTrendLevels(Trend)
            If Saved.ProjPrice <> 0 Then
                Trend.ProjMidPt = ChartPoint(Saved.ProjDate, Saved.ProjPrice)
                DrawProjectionLines(Trend, Trend.ProjMidPt, Saved.ProjPrice, True)
                Trend.Drawn = True
                Surface.Refresh()
            End If
        Finally
            ChartSetting.DrawingTool = tool
        End Try
    End Sub

    Private Sub TweakTrend1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TweakTrend1ToolStripMenuItem.Click
        TweakTrend(Trend1, thisChart.FirstTrend, "Trend1")
    End Sub

    Private Sub TweakTrend2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TweakTrend2ToolStripMenuItem.Click
        TweakTrend(Trend2, thisChart.SecondTrend, "Trend2")
    End Sub

    ''' <summary>Lets the user change a trend's prices in the Tweak dialog, and draws it again with them.</summary>
    Private Sub TweakTrend(ByVal Trend As aTrend, ByVal Saved As Trendline, ByVal Caption As String)
        Try
            If Trend.TrendLine Is Nothing Then Exit Sub
            Dim dialog As New Tweak(Caption)
            If dialog.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Saved.StartingPrice = Trend.StartingPrice
            Saved.EndingPrice = Trend.EndingPrice
            Saved.ProjPrice = Trend.ProjPrice
            PlaceTrend(Trend, Saved)
        Catch ex As Exception
            ReportError("Main TweakTrend", ex)
        End Try
    End Sub

    ''' <summary>Draws Trend1 between the chart's lowest and highest points, from the earlier to the later.</summary>
    Private Sub AutoGenerateATrendLineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoGenerateATrendLineToolStripMenuItem.Click
        Try
            If Surface.PhysicalXAxis1Cache Is Nothing Then Exit Sub
            Dim saved As New Trendline
            With thisChart.curTicker
                If .LowestDate <= .Highestdate Then
                    saved.StartingDate = .LowestDate : saved.StartingPrice = .LowestPoint
                    saved.EndingDate = .Highestdate : saved.EndingPrice = .HighestPoint
                Else
                    saved.StartingDate = .Highestdate : saved.StartingPrice = .HighestPoint
                    saved.EndingDate = .LowestDate : saved.EndingPrice = .LowestPoint
                End If
            End With
            saved.Color = TSbtnLineColor.BackColor
            saved.Thick = ChartSetting.Trend1LineThick
            thisChart.FirstTrend = saved
            PlaceTrend(Trend1, saved)
        Catch ex As Exception
            ReportError("Main AutoGenerate Trend1", ex)
        End Try
    End Sub

#End Region

End Class
