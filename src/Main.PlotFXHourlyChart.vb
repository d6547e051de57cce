' Draws the hourly FX series in thisChart.FXTrades onto the NPlot Surface as separate plot objects
' for each bar, in line, price-point or candlestick style, with optional moving-average and
' zig-zag overlays. Bars are walked in order from index 1 to the upper bound. Each bar feeds any
' visible moving average and the shared Slope zig-zag state, but only bars dated on or after
' curTicker.StartDate are added to the surface or counted toward the lowest and highest points.
' Those extremes then set the Y axis range, and the form title is rebuilt from the ticker's
' last-trade fields.
Imports System.Web
Imports System.Xml.XPath
Imports System.Security.Cryptography
Imports System.Threading.Thread

Imports NPlot

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Private methods"

    ''' <summary>
    ''' curTicker.Duration comes from the Range column of the row currently selected in
    ''' TickersBindingSource, so that row decides whether bar dates get reformatted below.
    ''' </summary>
    Private Sub PlotFXHourlyChart()
        Try
            Dim curClose As Double
            Dim xDate As Date
            Dim j As Integer
            Dim NextIndex As Integer
            Dim curOpen As Double
            Dim curHigh As Double
            Dim curLow As Double
            Dim n As Integer
            Dim nextClose As Double

            'Plot axis and old chart end
            Dim xaxis As New NPlot.TradingDateTimeAxis
            Dim CandleSize As Double

            ' Creates a chart on first use, so the upper-bound read below always has an object to
            ' work on.
            If thisChart Is Nothing Then thisChart = New ChartDetail(True)
            Me.ClearSurface()
            ' Clearing Slope means the zig-zag test below sees no earlier leg, so the first bar
            ' reseeds it.
            Slope = Nothing
            ' Index 0 is never plotted because the loop starts at 1. With a single trade the
            ' method returns after the surface has already been cleared.
            n = thisChart.FXTrades.GetUpperBound(0)
            If n = 0 Then
                Exit Sub
            End If
            ClearFibs(Trend1)
            ClearFibs(Trend2)

            STprogressbar.Visible = True
            Surface.XAxis1 = xaxis
            ' Starting the lowest point at Decimal.MaxValue lets the first in-range low replace
            ' it. The highest point starts at 0, so any positive high replaces it.
            thisChart.curTicker.LowestPoint = Decimal.MaxValue
            thisChart.curTicker.HighestPoint = 0
            thisChart.curTicker.Duration = TickersBindingSource.Current("Range")

            Dim ExtentLine As NPlot.LinePlot

            ExtentLine = New NPlot.LinePlot
            With ExtentLine
                .Pen.Color = Color.Transparent
                ' An invisible flat line at the last close, running from the last trade date to
                ' EndDate, stretches the X axis out to EndDate.
                .DataSource = {thisChart.FXTrades(n).Close, thisChart.FXTrades(n).Close}
                .AbscissaData = {thisChart.FXTrades(n).TradeDate.ToBinary, thisChart.curTicker.EndDate.ToBinary}
                ChartMax = thisChart.curTicker.EndDate
                Me.Surface.Add(ExtentLine)
            End With

            j = 1
            ' i only drives the progress bar. With n = 4 the bar reads 25, 50, 75 and then 100.
            Dim i As Integer = 1

            While j <= n
                Dim MA1 As New NPlot.LinePlot
                Dim MA2 As New NPlot.LinePlot
                Dim ClosePoint As New NPlot.PointPlot

                'update progress bar
                STprogressbar.Value = (i / n) * 100
                i = i + 1

                ' New plot objects are built for every bar because each one holds just this bar's
                ' point or segment.
                ClosePoint.Marker.Type = NPlot.Marker.MarkerType.Diamond
                MA1.Color = ChartSetting.MA1.colour
                MA1.Pen.Width = 1
                MA2.Color = ChartSetting.MA2.colour
                MA2.Pen.Width = 1

                If thisChart.curTicker.Duration = aDuration.Unknown Then
                    xDate = thisChart.FXTrades(j).TradeDate
                Else
                    ' Passing the date through Format and back trims it to what DateFormat keeps.
                    xDate = Format(thisChart.FXTrades(j).TradeDate, DateFormat)
                End If
                ' Values are rounded to ChartSetting.DecimalPlaces, so plotting and the extreme
                ' comparisons work at the same precision.
                curOpen = Math.Round(thisChart.FXTrades(j).Open, ChartSetting.DecimalPlaces)
                curHigh = Math.Round(thisChart.FXTrades(j).High, ChartSetting.DecimalPlaces)
                curLow = Math.Round(thisChart.FXTrades(j).Low, ChartSetting.DecimalPlaces)
                curClose = Math.Round(thisChart.FXTrades(j).Close, ChartSetting.DecimalPlaces)

                ' On the last bar NextIndex stays at n, so nextClose equals curClose and every
                ' segment ends at its own date.
                If j < n Then
                    NextIndex = j + 1
                Else
                    NextIndex = n
                End If

                nextClose = Math.Round(thisChart.FXTrades(NextIndex).Close, ChartSetting.DecimalPlaces)

                'MA1
                If ChartSetting.MA1.isVisible Then ChartSetting.MA1.CalculateMA(curClose)

                'MA2
                If ChartSetting.MA2.isVisible Then ChartSetting.MA2.CalculateMA(curClose)


                ' Earlier bars still warm up the moving averages and zig-zag but never set the
                ' extremes. DoEvents keeps the form responsive during long loops.
                If xDate >= thisChart.curTicker.StartDate Then
                    Application.DoEvents()
                    If Math.Round(curLow, ChartSetting.DecimalPlaces) < Math.Round(thisChart.curTicker.LowestPoint, ChartSetting.DecimalPlaces) Then
                        thisChart.curTicker.LowestPoint = curLow
                        thisChart.curTicker.LowestDate = xDate
                    End If
                    If Math.Round(curHigh, ChartSetting.DecimalPlaces) > Math.Round(thisChart.curTicker.HighestPoint, ChartSetting.DecimalPlaces) Then
                        thisChart.curTicker.HighestPoint = curHigh
                        thisChart.curTicker.Highestdate = xDate
                    End If
                End If

                ClosePoint.DataSource = {curClose}
                ClosePoint.AbscissaData = {xDate.ToBinary}
                Select Case ChartSetting.Style
                    Case ChartStyle.Line, ChartStyle.PricePoints
                        Dim MainLine As New LinePlot

                        MainLine.Pen.Color = ChartSetting.MainLineColor
                        MainLine.DataSource = {curClose, nextClose}
                        ' The first segment has the same X at both ends, so it draws no horizontal
                        ' span.
                        If j = 1 Then
                            MainLine.AbscissaData = {xDate.ToBinary, xDate.ToBinary}
                        Else
                            ' The far end uses the next bar's raw TradeDate, not a reformatted
                            ' date.
                            MainLine.AbscissaData = {xDate.ToBinary, thisChart.FXTrades(NextIndex).TradeDate.ToBinary}
                        End If
                        If xDate >= thisChart.curTicker.StartDate Then Surface.Add(MainLine)
                        If ChartSetting.Style = ChartStyle.PricePoints Then
                            ' The width is set after Add on the same object the surface already
                            ' holds.
                            MainLine.Pen.Width = 1

                            If xDate >= thisChart.curTicker.StartDate Then Surface.Add(ClosePoint)
                        Else
                            MainLine.Pen.Width = 2
                        End If
                        MainLine = Nothing
                    Case ChartStyle.JustPricePoints
                        If xDate >= thisChart.curTicker.StartDate Then Surface.Add(ClosePoint)
                    Case ChartStyle.CandleSticks
                        Dim candleData As New NPlot.CandlePlot
                        ' Candle width shrinks as bars grow. A 900-pixel surface with 300 bars
                        ' gives 900 / 300 / 1.5 = 2, and with 1000 bars the 0.6 floor applies.
                        CandleSize = Surface.Width / n / 1.5
                        If CandleSize < 0.6 Then CandleSize = 0.6
                        With candleData
                            .StickWidth = CandleSize
                            .Centered = True
                            .BearishColor = Color.Red
                            .BullishColor = Color.White
                            .OpenData = {curOpen}
                            .LowData = {curLow}
                            .HighData = {curHigh}
                            .CloseData = {curClose}
                            .AbscissaData = {xDate.ToBinary}
                            If xDate >= thisChart.curTicker.StartDate Then Surface.Add(candleData)
                        End With
                        candleData = Nothing
                End Select

                If ChartSetting.ZigZagVisible Then
                    Dim aZigZag As New NPlot.LinePlot

                    aZigZag.Pen.Color = ChartSetting.ZigZagColor
                    aZigZag.Pen.Width = 2
                    ' The zig-zag is reseeded on every bar before StartDate, so the first drawn
                    ' leg begins at the first in-range bar.
                    If (Slope.Peak = 0 And Slope.Start = 0) Or xDate < thisChart.curTicker.StartDate Then
                        Slope.Peak = curClose
                        Slope.X1 = xDate
                        Slope.Start = curClose
                        Slope.X2 = thisChart.FXTrades(NextIndex).TradeDate

                        ' This overwrites the Peak set above. The seed leg runs from this close
                        ' toward the next close, and the trend follows their order.
                        Slope.Peak = nextClose
                        Slope.Uptrend = nextClose >= curClose
                    Else
                        ' On the last bar the peak is pulled to this bar's high or low. The "Or j
                        ' = n" tests below then force the closing leg out whenever the close sits
                        ' on the far side of the peak.
                        If j = n Then
                            If Slope.Uptrend Then
                                Slope.Peak = curHigh
                            Else
                                Slope.Peak = curLow
                            End If
                            Slope.X2 = xDate
                            aZigZag.DataSource = {Slope.Start, Slope.Peak}
                            aZigZag.AbscissaData = {Slope.X1.ToBinary, Slope.X2.ToBinary}
                        End If
                        If Slope.Uptrend Then
                            If curClose < Slope.Peak Then
                                ' A reversal needs a move of more than ZigZag percent of the peak.
                                ' With ZigZag = 5 and Peak = 100, a close of 94 reverses (6 > 5)
                                ' but 96 does not, and leaves the leg unchanged.
                                If (Math.Abs(curClose - Slope.Peak) > (Slope.Peak * (ChartSetting.ZigZag / 100))) Or j = n Then
                                    Slope.Uptrend = False
                                    aZigZag.DataSource = {Slope.Start, Slope.Peak}
                                    aZigZag.AbscissaData = {Slope.X1.ToBinary, Slope.X2.ToBinary}
                                    ' The finished leg's peak and end date become the new leg's
                                    ' start, and this bar's low begins the new downswing.
                                    Slope.Start = Slope.Peak
                                    Slope.Peak = curLow
                                    Slope.X1 = Slope.X2
                                    If xDate >= thisChart.curTicker.StartDate Then Surface.Add(aZigZag)
                                    Slope.X2 = xDate
                                End If
                            Else
                                ' A close at or above the peak extends the current upswing to this
                                ' bar's high without adding a line yet.
                                Slope.Peak = curHigh
                                aZigZag.DataSource = {Slope.Start, Slope.Peak}
                                aZigZag.AbscissaData = {Slope.X1.ToBinary, Slope.X2.ToBinary}
                                Slope.X2 = xDate
                            End If
                        Else
                            ' This mirrors the uptrend case: a rise of more than the threshold
                            ' above the trough turns the trend up, and otherwise the trough
                            ' follows this bar's low.
                            If curClose > Slope.Peak Then
                                If (Math.Abs(curClose - Slope.Peak) > (Slope.Peak * (ChartSetting.ZigZag / 100))) Or j = n Then
                                    Slope.Uptrend = True
                                    aZigZag.DataSource = {Slope.Start, Slope.Peak}
                                    aZigZag.AbscissaData = {Slope.X1.ToBinary, Slope.X2.ToBinary}
                                    Slope.Start = Slope.Peak
                                    Slope.Peak = curHigh
                                    Slope.X1 = Slope.X2
                                    If xDate >= thisChart.curTicker.StartDate Then Surface.Add(aZigZag)
                                    Slope.X2 = xDate
                                End If
                            Else
                                Slope.Peak = curLow
                                aZigZag.DataSource = {Slope.Start, Slope.Peak}
                                aZigZag.AbscissaData = {Slope.X1.ToBinary, Slope.X2.ToBinary}
                                Slope.X2 = xDate
                            End If
                        End If
                        aZigZag = Nothing
                    End If
                End If

                ' Each visible average is drawn as one segment from its previous to its current
                ' value, spanning this bar to the next.
                If ChartSetting.MA1.isVisible And j > 0 Then
                    MA1.DataSource = {ChartSetting.MA1.PrevPoint, ChartSetting.MA1.CurPoint}
                    MA1.AbscissaData = {xDate.ToBinary, thisChart.FXTrades(NextIndex).TradeDate.ToBinary}
                    If xDate >= thisChart.curTicker.StartDate Then Surface.Add(MA1)
                End If
                If ChartSetting.MA2.isVisible And j > 0 Then
                    MA2.DataSource = {ChartSetting.MA2.PrevPoint, ChartSetting.MA2.CurPoint}
                    MA2.AbscissaData = {xDate.ToBinary, thisChart.FXTrades(NextIndex).TradeDate.ToBinary}
                    If xDate >= thisChart.curTicker.StartDate Then Surface.Add(MA2)
                End If

                j = j + 1
                MA1 = Nothing
                MA2 = Nothing
                ' Progressive mode redraws after every bar, which shows the chart building but
                ' costs a refresh for each bar.
                If ChartSetting.Progressive Then Me.Surface.Refresh()
            End While
            ' The averages are fed the final close once more after the loop.
            If ChartSetting.MA1.isVisible Then ChartSetting.MA1.CalculateMA(nextClose)
            If ChartSetting.MA2.isVisible Then ChartSetting.MA2.CalculateMA(nextClose)

            If Not ChartSetting.High Then
                ' Without ChartSetting.High, 20 percent is padded on each side. A low of 1.10 and
                ' high of 1.30 give an axis from 0.88 to 1.56.
                Surface.YAxis1.WorldMin = thisChart.curTicker.LowestPoint - (thisChart.curTicker.LowestPoint * 0.2)
                Surface.YAxis1.WorldMax = thisChart.curTicker.HighestPoint + (thisChart.curTicker.HighestPoint * 0.2)
            Else
                Surface.YAxis1.WorldMin = thisChart.curTicker.LowestPoint
                Surface.YAxis1.WorldMax = thisChart.curTicker.HighestPoint
            End If

            ' The right axis is the same object as the left, so both show one scale.
            Me.Surface.YAxis2 = Me.Surface.YAxis1

            Me.Surface.Refresh()

            STprogressbar.Value = 0
            STprogressbar.Visible = False
            ' IIf adds a plus sign only to positive changes, and zero or negative changes are
            ' shown as they are.
            frmParent.Text = thisChart.curTicker.LastTradeDate & " [" & thisChart.curTicker.LastTrade & " " & IIf(thisChart.curTicker.Change > 0, "+" & thisChart.curTicker.Change, thisChart.curTicker.Change) & " at " & thisChart.curTicker.LastTradeTime & "] [Open " & thisChart.curTicker.LastOpen & "] [Low " & thisChart.curTicker.LastLow & "] [High " & thisChart.curTicker.LastHigh & "]"

            thisChart.curTicker.Period = aPeriod.Daily
        Catch ex As Exception
            ' Any failure in drawing is passed to ReportError with this method's name instead of
            ' being raised to the caller.
            ReportError("Main PlotFXHourlyChart", ex)
        End Try
    End Sub
#End Region
End Class
