' Draws five horizontal retracement levels for one trend onto the NPlot chart Surface and shows
' each level's price in a status label. For each FibRatios entry in turn, GetLoc gives the
' physical point where the level starts and GetLocation gives its price. The resulting LinePlot is
' stored in Trend.FibLines and added to Surface. Labels come in pairs, one set for Trend1 and one
' for Trend2, and the active DrawingTool decides which set is shown. Clusters, the repaint and
' MarkClosestFibs run only after all five levels exist.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Fib_Lines"

    ''' <summary>
    ''' Draw Fibonacci retracement levels on chart.
    ''' </summary>
    Private Sub DrawFibLines(ByVal Trend As aTrend)
        Try
            ' t1 and t2 hold the trend's start and end prices; p is reused as each level's
            ' physical start point.
            Dim t1, t2 As Double
            Dim p As Point

            ' Converts the trend's physical start and end to Y-axis world values and rounds them
            ' to the chart's decimal places, so 101.2345 with DecimalPlaces 2 becomes 101.23.
            ' Every level's price is derived from these two values, so they must be computed
            ' before any line is built.
            t1 = System.Math.Round(Surface.PhysicalYAxis1Cache.PhysicalToWorld(Trend.LineStart, False), ChartSetting.DecimalPlaces)
            t2 = System.Math.Round(Surface.PhysicalYAxis1Cache.PhysicalToWorld(Trend.LineEnd, False), ChartSetting.DecimalPlaces)

            ' Trend.FibLines needs at least five slots and FibRatios at least five entries,
            ' because indices 0 to 4 are used below. An out-of-range index ends in the Catch.
            p = GetLoc(Trend.LineStart, Trend.LineEnd, FibRatios(0))
            Trend.FibLines(0) = New NPlot.LinePlot()
            ' Trend.TrendLine is read here without a check, so it must be set before the call;
            ' each level takes its color.
            Trend.FibLines(0).Pen.Color = Trend.TrendLine.Color
            ' Both Y values are the same price, so the plot is flat. A level price of 105.5 gives
            ' the data {105.5, 105.5}.
            Trend.FibLines(0).DataSource = {GetLocation(t1, t2, FibRatios(0)), GetLocation(t1, t2, FibRatios(0))}
            ' The line runs from ChartMax back to the X of the level's start point. That X is
            ' converted to world units, rounded and read as a binary DateTime.
            Trend.FibLines(0).AbscissaData = {Date.FromBinary(System.Math.Round(Surface.PhysicalXAxis1Cache.PhysicalToWorld(p, False))) _
                                             , ChartMax}

            ' Both trends' labels for this level are reset to white on every call, so redrawing
            ' either trend restyles the pair. A ForeColor is taken only from a trend whose
            ' TrendLine exists.
            STFib2786.BackColor = Color.White
            STFib1786.BackColor = Color.White

            If Not IsNothing(Trend1.TrendLine) Then STFib1786.ForeColor = Trend1.TrendLine.Color
            If Not IsNothing(Trend2.TrendLine) Then STFib2786.ForeColor = Trend2.TrendLine.Color

            ' Only the label for the active drawing tool is shown and updated: Trend1 uses the
            ' STFib1 labels, and any other tool uses the STFib2 labels. Once set, a label stays
            ' visible, since this method never hides one.
            If ChartSetting.DrawingTool = DrawingTools.Trend1 Then
                STFib1786.Visible = True
                ' The price is rounded again for display, so 1.23456 with DecimalPlaces 4 shows
                ' 1.2346.
                STFib1786.Text = Math.Round(Trend.FibLines(0).DataSource(0), ChartSetting.DecimalPlaces)
            Else
                STFib2786.Visible = True
                STFib2786.Text = Math.Round(Trend.FibLines(0).DataSource(0), ChartSetting.DecimalPlaces)
            End If

            Surface.Add(Trend.FibLines(0))

            ' The same steps repeat for FibRatios(1) through FibRatios(4), each level with its own
            ' label pair.
            p = GetLoc(Trend.LineStart, Trend.LineEnd, FibRatios(1))
            Trend.FibLines(1) = New NPlot.LinePlot()
            Trend.FibLines(1).Pen.Color = Trend.TrendLine.Color
            Trend.FibLines(1).DataSource = {GetLocation(t1, t2, FibRatios(1)), GetLocation(t1, t2, FibRatios(1))}
            Trend.FibLines(1).AbscissaData = {Date.FromBinary(System.Math.Round(Surface.PhysicalXAxis1Cache.PhysicalToWorld(p, False))) _
                                             , ChartMax}

            STFib1618.BackColor = Color.White
            STFib2618.BackColor = Color.White

            If Not IsNothing(Trend1.TrendLine) Then STFib1618.ForeColor = Trend1.TrendLine.Color
            If Not IsNothing(Trend2.TrendLine) Then STFib2618.ForeColor = Trend2.TrendLine.Color

            If ChartSetting.DrawingTool = DrawingTools.Trend1 Then
                STFib1618.Visible = True
                STFib1618.Text = Math.Round(Trend.FibLines(1).DataSource(0), ChartSetting.DecimalPlaces)
            Else
                STFib2618.Visible = True
                STFib2618.Text = Math.Round(Trend.FibLines(1).DataSource(0), ChartSetting.DecimalPlaces)
            End If

            Surface.Add(Trend.FibLines(1))

            p = GetLoc(Trend.LineStart, Trend.LineEnd, FibRatios(2))
            Trend.FibLines(2) = New NPlot.LinePlot()
            Trend.FibLines(2).Pen.Color = Trend.TrendLine.Color
            Trend.FibLines(2).DataSource = {GetLocation(t1, t2, FibRatios(2)), GetLocation(t1, t2, FibRatios(2))}
            Trend.FibLines(2).AbscissaData = {Date.FromBinary(System.Math.Round(Surface.PhysicalXAxis1Cache.PhysicalToWorld(p, False))) _
                                             , ChartMax}

            STFib250.BackColor = Color.White
            STFib150.BackColor = Color.White

            If Not IsNothing(Trend1.TrendLine) Then STFib150.ForeColor = Trend1.TrendLine.Color
            If Not IsNothing(Trend2.TrendLine) Then STFib250.ForeColor = Trend2.TrendLine.Color

            If ChartSetting.DrawingTool = DrawingTools.Trend1 Then
                STFib150.Visible = True
                STFib150.Text = Math.Round(Trend.FibLines(2).DataSource(0), ChartSetting.DecimalPlaces)
            Else
                STFib250.Visible = True
                STFib250.Text = Math.Round(Trend.FibLines(2).DataSource(0), ChartSetting.DecimalPlaces)
            End If

            Surface.Add(Trend.FibLines(2))

            p = GetLoc(Trend.LineStart, Trend.LineEnd, FibRatios(3))
            Trend.FibLines(3) = New NPlot.LinePlot()
            Trend.FibLines(3).Pen.Color = Trend.TrendLine.Color
            Trend.FibLines(3).DataSource = {GetLocation(t1, t2, FibRatios(3)), GetLocation(t1, t2, FibRatios(3))}
            Trend.FibLines(3).AbscissaData = {Date.FromBinary(System.Math.Round(Surface.PhysicalXAxis1Cache.PhysicalToWorld(p, False))) _
                                             , ChartMax}

            STFib2382.BackColor = Color.White
            STFib1382.BackColor = Color.White

            If Not IsNothing(Trend1.TrendLine) Then STFib1382.ForeColor = Trend1.TrendLine.Color
            If Not IsNothing(Trend2.TrendLine) Then STFib2382.ForeColor = Trend2.TrendLine.Color

            If ChartSetting.DrawingTool = DrawingTools.Trend1 Then
                STFib1382.Visible = True
                STFib1382.Text = Math.Round(Trend.FibLines(3).DataSource(0), ChartSetting.DecimalPlaces)
            Else
                STFib2382.Visible = True
                STFib2382.Text = Math.Round(Trend.FibLines(3).DataSource(0), ChartSetting.DecimalPlaces)
            End If

            Surface.Add(Trend.FibLines(3))

            p = GetLoc(Trend.LineStart, Trend.LineEnd, FibRatios(4))
            Trend.FibLines(4) = New NPlot.LinePlot()
            Trend.FibLines(4).Pen.Color = Trend.TrendLine.Color
            Trend.FibLines(4).DataSource = {GetLocation(t1, t2, FibRatios(4)), GetLocation(t1, t2, FibRatios(4))}
            Trend.FibLines(4).AbscissaData = {Date.FromBinary(System.Math.Round(Surface.PhysicalXAxis1Cache.PhysicalToWorld(p, False))) _
                                             , ChartMax}

            STFib2236.BackColor = Color.White
            STFib1236.BackColor = Color.White

            If Not IsNothing(Trend1.TrendLine) Then STFib1236.ForeColor = Trend1.TrendLine.Color
            If Not IsNothing(Trend2.TrendLine) Then STFib2236.ForeColor = Trend2.TrendLine.Color

            If ChartSetting.DrawingTool = DrawingTools.Trend1 Then
                STFib1236.Visible = True
                STFib1236.Text = Math.Round(Trend.FibLines(4).DataSource(0), ChartSetting.DecimalPlaces)
            Else
                STFib2236.Visible = True
                STFib2236.Text = Math.Round(Trend.FibLines(4).DataSource(0), ChartSetting.DecimalPlaces)
            End If

            Surface.Add(Trend.FibLines(4))

            ' Clusters are drawn only for Trend1 in Retracements mode with ShowClusters on. Each
            ' of the five level prices is passed in.
            If ChartSetting.DrawingTool = DrawingTools.Trend1 And ChartSetting.Trend1DrawMode = DrawMode.Retracements Then
                If ChartSetting.ShowClusters Then
                    DrawCluster(Trend.FibLines(0).DataSource(0))
                    DrawCluster(Trend.FibLines(1).DataSource(0))
                    DrawCluster(Trend.FibLines(2).DataSource(0))
                    DrawCluster(Trend.FibLines(3).DataSource(0))
                    DrawCluster(Trend.FibLines(4).DataSource(0))
                End If
            End If

            ' A single refresh after all five adds repaints the chart once.
            Surface.Refresh()

            ' Closest levels are marked only when STFib1786 and STFib2786 are both visible, which
            ' happens once levels have been drawn for both trends.
            If STFib2786.Visible = True And STFib1786.Visible = True Then MarkClosestFibs()

        Catch ex As Exception
            ' Any failure, such as a missing TrendLine or an index out of range, is reported under
            ' this name. Lines already added before the failure stay on Surface.
            ReportError("Main DrawFibLines", ex)
        End Try
    End Sub

#End Region

End Class
