' Draws the current ticker's trades onto the NPlot surface, one trade at a time, as a price line,
' points or candles, with optional volume bars, two moving averages, a volume average and a zigzag
' line. A single loop walks Trades from index 1 to its upper bound and adds small plots for each
' trade. Only trades dated on or after the ticker's StartDate are drawn, but every trade still
' updates the moving averages. The Slope fields carry the zigzag state from one trade to the next.
' After the loop the Y axis is sized, the surface is refreshed and the parent form's title shows
' the last trade's figures.
Option Explicit On

Imports System.Windows.Forms
Imports System.Math
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports NPlot
Imports NPlot.Bitmap

Imports SystemFibonacciFX.Module1

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Plot Chart"

    ''' <summary>
    ''' Builds the whole chart in one pass; any exception stops the drawing and is passed to
    ''' ReportError.
    ''' </summary>
    Private Sub PlotChart()
        Try

            Dim Open As Double
            Dim High As Double
            Dim Low As Double
            Dim Close As Double
            Dim NextClose As Double
            Dim TradeCount As Integer
            Dim PrevTrade As Integer
            Dim NextTrade As Integer
            Dim barwidth As Double
            Dim CurDate As Date
            Dim NextDate As Date
            Dim VolMALine As LinePlot
            Dim Xaxis As New TradingDateTimeAxis
            Dim VolDivider As Double
            Dim MainLine As LinePlot
            Dim ExtentLine As LinePlot
            Dim xx As Integer
            Dim cnt As Integer
            Dim mA1Plot As LinePlot
            Dim mA2Plot As LinePlot
            Dim MyMarker As PointPlot
            Dim VolBar As CandlePlot
            Dim w As Double
            Dim VolTop As Double
            Dim ZigLine As LinePlot

            ' A chart detail is created on first use, so the Trades and curTicker reads below
            ' always have an object behind them.
            If thisChart Is Nothing Then
                thisChart = New SystemFibonacciFX.ChartDetail(False)
            End If

            ' Resets the zigzag state. The zigzag code below treats a Peak and Start of zero as
            ' not yet started.
            Slope = Nothing
            ' Trades is read from index 1 up to this upper bound, so index 0 is never plotted and
            ' an upper bound of 0 leaves nothing to draw.
            TradeCount = thisChart.Trades.GetUpperBound(0)

            If TradeCount = 0 Then Return

            ' Both trends' Fibonacci drawings are cleared before any new plots are added.
            ClearFibs(Trend1)
            ClearFibs(Trend2)

            STprogressbar.Visible = True
            ' A fresh date axis is set on every call so the X axis starts without an earlier
            ' chart's settings.
            Surface.XAxis1 = Xaxis

            If TickersBindingSource.Count > 0 Then
                ' The selected ticker row's Range value becomes the duration; with no rows the
                ' duration is Unknown.
                thisChart.curTicker.Duration = CType(TickersBindingSource.Current("Range"), aDuration)
            Else
                thisChart.curTicker.Duration = aDuration.Unknown
            End If

            ' Create transparent plot to extend x-axis for projections
            ExtentLine = New LinePlot
            With ExtentLine
                .Pen.Color = Color.Transparent
                ' Both points sit at the last adjusted close and the pen is transparent, so this
                ' plot only stretches the X range out to ChartMax.
                .DataSource = New Double() {thisChart.Trades(TradeCount).AdjClose, thisChart.Trades(TradeCount).AdjClose}
                If ChartSetting.Wide Then
                    .AbscissaData = New Date() {thisChart.curTicker.StartDate, ChartMax}
                Else
                    ' Without the Wide setting, ChartMax is the end date plus 20% of the hours
                    ' between the first and last trade; a 100 hour span gives 20 extra hours.
                    w = DateDiff(DateInterval.Hour, thisChart.Trades(1).TradeDate, thisChart.Trades(TradeCount).TradeDate)
                    ChartMax = DateAdd(DateInterval.Hour, w * 0.2, thisChart.curTicker.EndDate)
                    .AbscissaData = New Date() {thisChart.curTicker.StartDate, ChartMax}
                End If
                Surface.Add(ExtentLine)
            End With

            xx = 1
            cnt = 1

            ' Volume bars are scaled to at most 10% of the price range; with LowestPoint 50 and
            ' HighestPoint 150 the tallest bar reaches 60.
            VolDivider = (thisChart.curTicker.HighestPoint - thisChart.curTicker.LowestPoint) * 0.1

            ' xx and cnt start at 1 and rise together, so cnt only drives the progress bar.
            Do While xx <= TradeCount
                mA1Plot = New LinePlot
                mA2Plot = New LinePlot

                MyMarker = New PointPlot

                ' With 200 trades, the 50th pass sets the bar to 25.
                STprogressbar.Value = cnt / TradeCount * 100
                cnt += 1

                MyMarker.Marker.Type = Marker.MarkerType.Circle
                mA1Plot.Color = ChartSetting.MA1.Colour
                mA1Plot.Pen.Width = 1
                mA2Plot.Color = ChartSetting.MA2.Colour
                mA2Plot.Pen.Width = 1

                ' The date goes out through DateFormat and back into a Date, so any part of the
                ' date that DateFormat does not show is dropped.
                CurDate = Format(thisChart.Trades(xx).TradeDate, DateFormat)
                Open = Round(thisChart.Trades(xx).Open, ChartSetting.DecimalPlaces)
                High = Round(thisChart.Trades(xx).High, ChartSetting.DecimalPlaces)
                Low = Round(thisChart.Trades(xx).Low, ChartSetting.DecimalPlaces)
                Close = Round(thisChart.Trades(xx).Close, ChartSetting.DecimalPlaces)

                ' NextTrade is the next trade's index, capped at the last trade. Each line
                ' segment therefore joins the current trade to the following one.
                If xx < TradeCount Then
                    NextTrade = xx + 1
                Else
                    NextTrade = TradeCount
                End If

                ' PrevTrade is the previous trade's index. The first trade compares against
                ' itself, so its volume bar is always grey.
                If xx = 1 Then
                    PrevTrade = xx
                Else
                    PrevTrade = xx - 1
                End If

                ' On the last trade NextTrade equals xx, so NextClose is that trade's own close.
                NextClose = Round(thisChart.Trades(NextTrade).Close, ChartSetting.DecimalPlaces)

                'MA Section
                If ChartSetting.MA1.IsVisible Then ChartSetting.MA1.CalculateMA(Close)
                ' The averages are fed every trade, including trades before StartDate, so they
                ' have a history before their first drawn segment.
                If ChartSetting.MA2.IsVisible Then ChartSetting.MA2.CalculateMA(Close)

                MyMarker.DataSource = New Double() {Close}
                MyMarker.AbscissaData = New Date() {CurDate}

                NextDate = thisChart.Trades(NextTrade).TradeDate

                ' Section for adding Volume chart series
                If ChartSetting.ShowVolume Then

                    VolBar = New CandlePlot()
                    VolMALine = New LinePlot
                    VolMALine.Pen.Width = 1
                    VolMALine.Pen.DashStyle = Drawing2D.DashStyle.Dot
                    With VolBar
                        ' VolTop is LowestPoint plus the volume's share of the highest volume
                        ' times VolDivider; half the highest volume with VolDivider 10 and
                        ' LowestPoint 50 gives 55.
                        VolTop = ((thisChart.Trades(xx).Volume / thisChart.curTicker.HighestVolume) * VolDivider) + thisChart.curTicker.LowestPoint
                        ' Bar width is the surface width over the trade count, divided by 1.5,
                        ' with a floor of 0.6; 900 pixels over 300 trades gives 2.
                        barwidth = (Surface.Width / TradeCount) / 1.5
                        If barwidth < 0.6 Then barwidth = 0.6
                        ' Both branches give a bar from LowestPoint up to VolTop. Only which end
                        ' counts as open changes, and both body colours are white.
                        If Open < Close Then
                            .OpenData = New Double() {thisChart.curTicker.LowestPoint}
                            .CloseData = New Double() {VolTop}
                            .LowData = .OpenData
                            .HighData = .CloseData
                        Else
                            .CloseData = New Double() {thisChart.curTicker.LowestPoint}
                            .OpenData = New Double() {VolTop}
                            .LowData = .CloseData
                            .HighData = .OpenData
                        End If
                        ' Colour compares this close with the previous trade's close: same or
                        ' higher is light grey, lower is light pink.
                        If Close >= thisChart.Trades(PrevTrade).Close Then
                            .Color = Color.LightGray
                        Else
                            .Color = Color.LightPink
                        End If
                        .BullishColor = Color.White
                        .BearishColor = Color.White
                        .StickWidth = barwidth
                        VolBar.AbscissaData = New Date() {CurDate}
                        ' LastVolume is only updated for drawn bars, so the title shows the volume
                        ' of the last trade on or after StartDate.
                        If CurDate >= thisChart.curTicker.StartDate Then
                            Surface.Add(VolBar)
                            thisChart.curTicker.LastVolume = thisChart.Trades(xx).Volume
                        End If
                    End With

                    ' Volume Moving Average
                    ChartSetting.VolMA.CalculateMA(VolBar.HighData(0))
                    ' HighData holds VolTop in both branches above, so the volume average follows
                    ' the scaled bar height, not the raw volume. Each segment runs from this
                    ' trade's date to the next trade's date.
                    VolMALine.DataSource = New Double() {ChartSetting.VolMA.PrevPoint, ChartSetting.VolMA.CurPoint}
                    VolMALine.AbscissaData = New Date() {CurDate, thisChart.Trades(NextTrade).TradeDate}
                    VolBar = Nothing

                    If CurDate >= thisChart.curTicker.StartDate Then Surface.Add(VolMALine)

                End If

                ' Draw main series chart
                Select Case ChartSetting.Style
                    ' Each trade adds one segment from its close to the next trade's close; the
                    ' last trade's segment has both ends at the same point.
                    Case ChartStyle.PricePoints, ChartStyle.Line
                        MainLine = New LinePlot
                        MainLine.Pen.Color = ChartSetting.MainLineColor
                        MainLine.DataSource = New Double() {Close, NextClose}
                        MainLine.AbscissaData = New Date() {CurDate, NextDate}
                        If CurDate >= thisChart.curTicker.StartDate Then Surface.Add(MainLine)
                        ' The pen width is set after Add, which works on the same LinePlot object.
                        ' PricePoints draws a thin line with a circle at each close, while Line
                        ' draws a 2 pixel line.
                        If ChartSetting.Style = ChartStyle.PricePoints Then
                            MainLine.Pen.Width = 1
                            If CurDate >= thisChart.curTicker.StartDate Then Surface.Add(MyMarker)
                        Else
                            MainLine.Pen.Width = 2
                        End If
                        MainLine = Nothing

                    Case ChartStyle.JustPricePoints
                        If CurDate >= thisChart.curTicker.StartDate Then Surface.Add(MyMarker)

                    Case ChartStyle.CandleSticks

                        Dim cSeries As New CandlePlot
                        ' Same width rule as the volume bars, so candles and volume bars line up.
                        barwidth = (Surface.Width / TradeCount) / 1.5
                        If barwidth < 0.6 Then barwidth = 0.6
                        With cSeries
                            .StickWidth = barwidth
                            .Centered = True
                            .BearishColor = Color.Red
                            .BullishColor = Color.White
                            .OpenData = New Double() {Open}
                            .LowData = New Double() {Low}
                            .HighData = New Double() {High}
                            .CloseData = New Double() {Close}
                            .AbscissaData = New Date() {CurDate}
                            If CurDate >= thisChart.curTicker.StartDate Then
                                Surface.Add(cSeries)
                            End If
                        End With

                        cSeries = Nothing

                End Select

                'ZigZag
                If ChartSetting.ZigZagVisible Then
                    ' A new ZigLine is made every trade but only reaches the surface when the
                    ' trend turns.
                    ZigLine = New LinePlot
                    ZigLine.Pen.Color = ChartSetting.ZigZagColor
                    ZigLine.Pen.Width = 2

                    ' Before StartDate, or before any state exists, the leg is reseeded every
                    ' trade, so the first drawn leg starts from the last trade before StartDate.
                    If (Slope.Peak = 0 And Slope.Start = 0) Or CurDate < thisChart.curTicker.StartDate Then
                        Slope.Peak = Close
                        Slope.X1 = CurDate
                        Slope.Start = Close
                        Slope.X2 = thisChart.Trades(NextTrade).TradeDate
                        ' This overwrites the Peak set from Close above. The first direction comes
                        ' from whether the next close is at or above this one.
                        Slope.Peak = NextClose
                        Slope.Uptrend = NextClose >= Close
                    Else
                        ' Draw the last line to trade
                        If xx = TradeCount Then
                            ' On the last trade the leg ends at today's high or low. The xx =
                            ' TradeCount term in the reversal tests below then sends it through
                            ' the branch that adds the line.
                            If Slope.Uptrend Then
                                Slope.Peak = High
                            Else
                                Slope.Peak = Low
                            End If
                            Slope.X2 = CurDate
                            ZigLine.DataSource = New Double() {Slope.Start, Slope.Peak}
                            ZigLine.AbscissaData = New Date() {Slope.X1, Slope.X2}
                        End If

                        If Slope.Uptrend Then
                            If Close < Slope.Peak Then
                                ' A reversal needs the close to fall more than ZigZag percent
                                ' below the peak; with ZigZag 5 and Peak 100, a close of 94 turns
                                ' the trend and 96 changes nothing.
                                If Math.Abs(Close - Slope.Peak) > Slope.Peak * (ChartSetting.ZigZag / 100) Or xx = TradeCount Then
                                    Slope.Uptrend = False '(Down Trending)
                                    ZigLine.DataSource = New Double() {Slope.Start, Slope.Peak}
                                    ZigLine.AbscissaData = New Date() {Slope.X1, Slope.X2}
                                    ' The finished leg's peak becomes the new leg's start, the
                                    ' trade's low becomes the first trough, and the new leg begins
                                    ' at the old peak's date.
                                    Slope.Start = Slope.Peak
                                    Slope.Peak = Low
                                    Slope.X1 = Slope.X2
                                    If CurDate >= thisChart.curTicker.StartDate Then Surface.Add(ZigLine)
                                    Slope.X2 = CurDate
                                End If
                            Else
                                ' A close at or above the peak extends the leg: the peak becomes
                                ' today's high and the leg's end moves to today, with nothing
                                ' drawn yet.
                                Slope.Peak = High
                                ZigLine.DataSource = New Double() {Slope.Start, Slope.Peak}
                                ZigLine.AbscissaData = New Date() {Slope.X1, Slope.X2}
                                Slope.X2 = CurDate
                            End If
                        Else
                            If Close > Slope.Peak Then
                                ' Mirror of the uptrend test: the close must rise more than ZigZag
                                ' percent above the trough; with ZigZag 5 and a trough of 100, a
                                ' close of 106 turns the trend.
                                If Math.Abs(Close - Slope.Peak) > Slope.Peak * (ChartSetting.ZigZag / 100) Or xx = TradeCount Then
                                    Slope.Uptrend = True
                                    ZigLine.DataSource = New Double() {Slope.Start, Slope.Peak}
                                    ZigLine.AbscissaData = New Date() {Slope.X1, Slope.X2}
                                    Slope.Start = Slope.Peak
                                    Slope.Peak = High
                                    Slope.X1 = Slope.X2
                                    If CurDate >= thisChart.curTicker.StartDate Then Surface.Add(ZigLine)
                                    Slope.X2 = CurDate
                                End If
                            Else
                                ' A close at or below the trough extends the falling leg to
                                ' today's low and date.
                                Slope.Peak = Low
                                ZigLine.DataSource = New Double() {Slope.Start, Slope.Peak}
                                ZigLine.AbscissaData = New Date() {Slope.X1, Slope.X2}
                                Slope.X2 = CurDate
                            End If
                        End If
                        ZigLine = Nothing
                    End If ' ZigZag Peak <> 0
                End If ' ZigZag Visible

                If ChartSetting.MA1.IsVisible And xx > 0 Then
                    ' Each average is drawn as a segment from its previous point at this trade's
                    ' date to its current point at the next trade's date.
                    mA1Plot.DataSource = New Double() {ChartSetting.MA1.PrevPoint, ChartSetting.MA1.CurPoint}
                    mA1Plot.AbscissaData = New Date() {CurDate, thisChart.Trades(NextTrade).TradeDate}
                    If CurDate >= thisChart.curTicker.StartDate Then Surface.Add(mA1Plot)
                End If

                If ChartSetting.MA2.IsVisible And xx > 0 Then
                    mA2Plot.DataSource = New Double() {ChartSetting.MA2.PrevPoint, ChartSetting.MA2.CurPoint}
                    mA2Plot.AbscissaData = New Date() {CurDate, thisChart.Trades(NextTrade).TradeDate}
                    If CurDate >= thisChart.curTicker.StartDate Then Surface.Add(mA2Plot)
                End If

                xx += 1

                mA1Plot = Nothing
                mA2Plot = Nothing
                VolMALine = Nothing

                ' With Progressive on, the surface is redrawn after every trade so the chart
                ' builds up on screen.
                If ChartSetting.Progressive Then Surface.Refresh()

            Loop ' Trades
            ' NextTrade is capped, so after the loop NextClose is the last trade's close, which is
            ' fed to the averages once more.

            ' Run Indicators
            If ChartSetting.MA1.IsVisible Then ChartSetting.MA1.CalculateMA(NextClose)
            If ChartSetting.MA2.IsVisible Then ChartSetting.MA2.CalculateMA(NextClose)

            ' Unless High is set, the Y range is padded by the full price range on each side, with
            ' the bottom held at zero or above.
            If Not ChartSetting.High Then
                Surface.YAxis1.WorldMin = thisChart.curTicker.LowestPoint
                Surface.YAxis1.WorldMax = thisChart.curTicker.HighestPoint
                w = Surface.YAxis1.WorldMax - Surface.YAxis1.WorldMin
                ' Lowest 50 and Highest 150 give w = 100, a bottom of 0 (not -50) and a top of
                ' 250; Lowest 200 and Highest 220 give 180 to 240.
                Surface.YAxis1.WorldMin = IIf(Surface.YAxis1.WorldMin - w < 0, 0, Surface.YAxis1.WorldMin - w)
                Surface.YAxis1.WorldMax = Surface.YAxis1.WorldMax + w
            Else
                Surface.YAxis1.WorldMin = thisChart.curTicker.LowestPoint
                Surface.YAxis1.WorldMax = thisChart.curTicker.HighestPoint
            End If

            Surface.YAxis1.TicksIndependentOfPhysicalExtent = True
            ' The right axis shares the left axis, so both show the same scale.
            Surface.YAxis2 = Surface.YAxis1
            Surface.Refresh()

            STprogressbar.Value = 0
            STprogressbar.Visible = False

            ' The title shows a + sign only for a positive change, and adds the volume only when
            ' volume is shown.
            frmParent.Text = thisChart.curTicker.LastTradeDate & " [" & _
                   thisChart.curTicker.LastTrade & " " & _
                   IIf(thisChart.curTicker.Change > 0, "+" & thisChart.curTicker.Change, thisChart.curTicker.Change) & _
                   " at " & thisChart.curTicker.LastTradeTime & _
                   "] [Open " & thisChart.curTicker.LastOpen & _
                   "] [Low " & thisChart.curTicker.LastLow & _
                   "] [High " & thisChart.curTicker.LastHigh & _
                   IIf(ChartSetting.ShowVolume, "] [Vol " & FormatNumber(thisChart.curTicker.LastVolume, 0) & "]", "]")

        Catch ex As Exception
            ' Any failure during drawing is reported with this context name, and the remaining
            ' steps are skipped.
            ReportError("Main PlotChart", ex)
        End Try

    End Sub

#End Region

End Class
