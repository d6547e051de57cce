' Draws an FX price chart on the NPlot Surface from thisChart.FXTrades, reading entries 1 to the
' array's upper bound and never entry 0. Each bar is paired with the next one, and becomes short
' two-point plots: pivot R/S/PP segments, the price line, points or candle, a zigzag leg and
' moving-average segments. A plot is added only when the bar's date is on or after
' curTicker.StartDate. Earlier bars still feed the moving averages and keep re-seeding the zigzag
' state. Once every bar is processed, the tracked lowest and highest visible prices set the Y
' axis, and the form's title shows the last trade.
Option Explicit On
Imports System.Windows.Forms
Imports NPlot

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Sub PlotFXChart()

        Try

            ' An existing ChartDetail and its FXTrades are reused as they are, and a new one is
            ' created only when none exists.
            If thisChart Is Nothing Then thisChart = New ChartDetail(True)


            ReDim Clusters(0)

            frmParent.Text = "Creating Chart.."

            Me.Cursor = Cursors.WaitCursor

            ClearSurface()

            ' The zigzag logic treats Peak and Start both being zero as "no leg yet", so clearing
            ' Slope here is what lets the first drawable bar seed a fresh zigzag.
            Slope = Nothing

            ' An upper bound of 0 means only the unused slot 0 exists, so there is nothing to
            ' draw. The cursor is reset here because Exit Sub skips the reset at the end.
            Dim ArrLast% = thisChart.FXTrades.GetUpperBound(0)
            If ArrLast = 0 Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            dim nextVal%
            Dim nextclose, curval As Double

            Dim nextDate As Date

            Dim curOpen As Double
            Dim curHigh, curLow As Double

            Dim R(3) As PivotPoint
            Dim PP As PivotPoint
            Dim S(3) As PivotPoint


            ClearFibs(Trend1)
            ClearFibs(Trend2)

            STprogressbar.Visible = True

            Dim myaxis As New TradingDateTimeAxis


            Surface.XAxis1 = myaxis

            ' The low starts at Decimal.MaxValue and the high at 0, so the first bar in range
            ' replaces both. If no bar reaches StartDate, these extremes stay as they are and go
            ' straight into the Y axis.
            thisChart.curTicker.LowestPoint = Decimal.MaxValue
            thisChart.curTicker.HighestPoint = 0

            If TickersBindingSource.Count > 0 Then
                thisChart.curTicker.Duration = CType(TickersBindingSource.Current("Range"), aDuration)
            Else
                thisChart.curTicker.Duration = aDuration.Unknown
            End If

            'min holding object


            Dim MinLine As New LinePlot
            ' MinLine is an invisible line at the last close that only widens the X range. When
            ' Wide is set, it spans the whole series. Otherwise it runs past the last date by 20%
            ' of the total span: a series 1000 minutes long gives d = 1000, so ChartMax is the
            ' last date plus 200 minutes, leaving empty space on the right.
            With MinLine

                .Pen.Color = Drawing.Color.Transparent
                .DataSource = New Double() {thisChart.FXTrades(ArrLast).Close, thisChart.FXTrades(ArrLast).Close}
                If ChartSetting.Wide = True Then
                    .AbscissaData = New Date() {thisChart.FXTrades(ArrLast).TradeDate, thisChart.FXTrades(1).TradeDate}
                    ChartMax = thisChart.FXTrades(ArrLast).TradeDate
                Else

                    Dim d As Double = DateDiff(DateInterval.Minute, thisChart.FXTrades(1).TradeDate, thisChart.FXTrades(ArrLast).TradeDate)


                    ChartMax = DateAdd(DateInterval.Minute, d * 0.2, thisChart.FXTrades(ArrLast).TradeDate)


                    .AbscissaData = New Date() {thisChart.FXTrades(ArrLast).TradeDate, ChartMax}

                End If

                Surface.Add(MinLine)

            End With

            ' Bars start at index 1. count grows once for every bar that has a successor and only
            ' drives the progress bar.
            Dim i = 1
            Dim count=0

            While i <= ArrLast

                Dim MA1Line As New LinePlot
                Dim MA2Line As New LinePlot
                Dim ClosePoint As New PointPlot

                ' All values are rounded to the display precision first, so the tracked high and
                ' low match what is drawn.
                curOpen = Math.Round(thisChart.FXTrades(i).Open, ChartSetting.DecimalPlaces)
                curHigh = Math.Round(thisChart.FXTrades(i).High, ChartSetting.DecimalPlaces)
                curLow = Math.Round(thisChart.FXTrades(i).Low, ChartSetting.DecimalPlaces)
                curval = Math.Round(thisChart.FXTrades(i).Close, ChartSetting.DecimalPlaces)

                R(1).curVal = Math.Round(thisChart.FXTrades(i).R1, ChartSetting.DecimalPlaces)
                R(2).curVal = Math.Round(thisChart.FXTrades(i).R2, ChartSetting.DecimalPlaces)
                R(3).curVal = Math.Round(thisChart.FXTrades(i).R3, ChartSetting.DecimalPlaces)
                PP.curVal = Math.Round(thisChart.FXTrades(i).PP, ChartSetting.DecimalPlaces)
                S(1).curVal = Math.Round(thisChart.FXTrades(i).S1, ChartSetting.DecimalPlaces)
                S(2).curVal = Math.Round(thisChart.FXTrades(i).S2, ChartSetting.DecimalPlaces)
                S(3).curVal = Math.Round(thisChart.FXTrades(i).S3, ChartSetting.DecimalPlaces)

                ' The last bar is paired with itself, so its segments start and end on the same
                ' point.
                If i = ArrLast Then
                    nextVal = ArrLast
                Else
                    count = count + 1
                    nextVal = i + 1
                End If

                nextclose = Math.Round(thisChart.FXTrades(nextVal).Close, ChartSetting.DecimalPlaces)

                R(1).NexVal = Math.Round(thisChart.FXTrades(nextVal).R1, ChartSetting.DecimalPlaces)
                R(2).NexVal = Math.Round(thisChart.FXTrades(nextVal).R2, ChartSetting.DecimalPlaces)
                R(3).NexVal = Math.Round(thisChart.FXTrades(nextVal).R3, ChartSetting.DecimalPlaces)
                PP.NexVal = Math.Round(thisChart.FXTrades(nextVal).PP, ChartSetting.DecimalPlaces)
                S(1).NexVal = Math.Round(thisChart.FXTrades(nextVal).S1, ChartSetting.DecimalPlaces)
                S(2).NexVal = Math.Round(thisChart.FXTrades(nextVal).S2, ChartSetting.DecimalPlaces)
                S(3).NexVal = Math.Round(thisChart.FXTrades(nextVal).S3, ChartSetting.DecimalPlaces)

                nextDate = thisChart.FXTrades(nextVal).TradeDate

                Dim tdate As Date = thisChart.FXTrades(i).TradeDate

                ' Highs and lows are tracked only for drawable bars, so the Y axis fits what is
                ' shown. They are compared after rounding, so they match the plotted values.
                If tdate >= thisChart.curTicker.StartDate Then
                    ' DoEvents lets pending window messages run, such as repainting the progress
                    ' bar, while the loop continues.
                    Application.DoEvents()

                    If curLow < thisChart.curTicker.LowestPoint Then

                        thisChart.curTicker.LowestPoint = curLow
                        thisChart.curTicker.LowestDate = tdate
                    End If

                    If curHigh > thisChart.curTicker.HighestPoint Then
                        thisChart.curTicker.HighestPoint = curHigh
                        thisChart.curTicker.Highestdate = tdate
                    End If
                End If

                ' count reaches at most ArrLast - 1. With ArrLast = 200 that gives 199 / 200 * 100
                ' = 99.5, which CInt rounds to 100.
                STprogressbar.Value = CInt((count / ArrLast) * 100)

                ClosePoint.Marker.Type = Marker.MarkerType.Circle
                MA1Line.Color = ChartSetting.MA1.colour
                MA1Line.Pen.Width = 1
                MA2Line.Color = ChartSetting.MA2.colour
                MA2Line.Pen.Width = 1

                ' Every bar's close goes into the averages, including bars before StartDate, so
                ' the averages have history behind them when drawing begins.
                If ChartSetting.MA1.isVisible Then ChartSetting.MA1.CalculateMA(curval)
                If ChartSetting.MA2.isVisible Then ChartSetting.MA2.CalculateMA(curval)

                ClosePoint.DataSource = New Double() {curval}

                ClosePoint.AbscissaData = New Date() {tdate}

                ' A pivot segment is built for every bar, from this bar's level to the next bar's
                ' level, but only bars in range can add one.
                For ii = 1 To 3


                    R(ii).Line = New LinePlot
                    R(ii).Line.DataSource = New Double() {R(ii).curVal, R(ii).NexVal}
                    R(ii).Line.AbscissaData = New Date() {tdate, nextDate}

                    S(ii).Line = New LinePlot
                    S(ii).Line.DataSource = New Double() {S(ii).curVal, S(ii).NexVal}
                    S(ii).Line.AbscissaData = New Date() {tdate, nextDate}
                Next

                PP.Line = New LinePlot
                PP.Line.DataSource = New Double() {PP.curVal, PP.NexVal}
                PP.Line.AbscissaData = New Date() {tdate, nextDate}

                If tdate >= thisChart.curTicker.StartDate Then
                    For ii = 1 To 3

                        ' A zero pivot is treated as no pivot, so that bar gets no segment. R(ii)
                        ' alone decides whether both R(ii) and S(ii) are added.
                        If R(ii).curVal > 0 Then
                            If ChartSetting.ShowPivotPoints Then
                                Surface.Add(R(ii).Line)
                                Surface.Add(S(ii).Line)
                            End If

                            R(ii).Line = Nothing
                            S(ii).Line = Nothing

                        End If

                    Next

                    If PP.curVal > 0 Then
                        If ChartSetting.ShowPivotPoints Then Surface.Add(PP.Line)
                        PP.Line = Nothing
                    End If


                End If


                ' Only the close, or the candle for this bar, depends on Style. The pivots, zigzag
                ' and averages are handled outside this Select.
                Select Case ChartSetting.Style

                    Case ChartStyle.Line, ChartStyle.PricePoints
                        Dim MainLine As New LinePlot

                        MainLine.Pen.Color = ChartSetting.MainLineColor

                        ' Line styles join this close to the next close. On the last bar, that
                        ' makes a zero-length segment.
                        MainLine.DataSource = New Double() {curval, nextclose}

                        MainLine.AbscissaData = New Date() {tdate, nextDate}


                        If tdate >= thisChart.curTicker.StartDate Then Surface.Add(MainLine)

                        ' PricePoints draws a 1-pixel line with a circle at each close. Line draws
                        ' a 2-pixel line with no markers.
                        If ChartSetting.Style = ChartStyle.PricePoints Then


                            MainLine.Pen.Width = 1
                            If tdate >= thisChart.curTicker.StartDate Then Surface.Add(ClosePoint)
                        Else
                            MainLine.Pen.Width = 2
                        End If

                        MainLine = Nothing

                    Case ChartStyle.JustPricePoints

                        If tdate >= thisChart.curTicker.StartDate Then Surface.Add(ClosePoint)

                    Case ChartStyle.CandleSticks
                        Dim mycandle As New CandlePlot

                        ' Candle width is the surface width shared across all bars, with a floor
                        ' of 0.6. CInt(0.6) is 1, so a stick is never narrower than 1. For
                        ' example, 800 pixels and 400 bars give a width of 2.
                        Dim candleWidth As Double = Surface.Width / ArrLast
                        If candleWidth < 0.6 Then candleWidth = 0.6

                        With mycandle

                            .StickWidth = CInt(candleWidth)
                            .Centered = True
                            .BearishColor = Drawing.Color.Red
                            .BullishColor = Drawing.Color.White
                            .OpenData = New Double() {curOpen}
                            .LowData = New Double() {curLow}
                            .HighData = New Double() {curHigh}
                            .CloseData = New Double() {curval}
                            .AbscissaData = New Date() {tdate}

                            If tdate >= thisChart.curTicker.StartDate Then Surface.Add(mycandle)

                        End With

                        mycandle = Nothing

                End Select

                If ChartSetting.ZigZagVisible Then
                    Dim MyZigline As New LinePlot
                    MyZigline.Pen.Color = ChartSetting.ZigZagColor
                    MyZigline.Pen.Width = 2

                    ' Before StartDate, or when no leg exists yet, the leg is re-seeded on every
                    ' bar. Start is this close at this date, Peak is the next close at the next
                    ' date, and the direction is up when the next close is not below this close.
                    If (Slope.Peak = 0 And Slope.Start = 0) Or tdate < thisChart.curTicker.StartDate Then
                        Slope.Peak = curval
                        Slope.X1 = tdate

                        Slope.Start = curval
                        Slope.X2 = thisChart.FXTrades(nextVal).TradeDate

                        Slope.Peak = nextclose
                        Slope.Uptrend = (nextclose >= curval)

                    Else

                        ' On the last bar, Peak moves to this bar's high in an uptrend or its low
                        ' in a downtrend, so the last leg ends at an extreme.
                        If i = ArrLast Then

                            If Slope.Uptrend Then
                                Slope.Peak = curHigh
                            Else
                                Slope.Peak = curLow
                            End If
                            Slope.X2 = tdate

                            MyZigline.DataSource = New Double() {Slope.Start, Slope.Peak}
                            MyZigline.AbscissaData = New Date() {Slope.X1, Slope.X2}

                        End If

                        ' In an uptrend, a close below Peak ends the leg only if the drop is more
                        ' than ZigZag percent of Peak. On the last bar, any lower close ends it.
                        ' For example, with ZigZag 5 and Peak 1.2000 the limit is 0.06, so a close
                        ' of 1.1300 (a drop of 0.07) reverses the trend. A smaller dip leaves the
                        ' leg unchanged.
                        If Slope.Uptrend Then

                            If curval < Slope.Peak Then

                                If Math.Abs(curval - Slope.Peak) > Slope.Peak * (ChartSetting.ZigZag / 100) Or i = ArrLast Then

                                    Slope.Uptrend = False

                                    MyZigline.DataSource = New Double() {Slope.Start, Slope.Peak}
                                    MyZigline.AbscissaData = New Date() {Slope.X1, Slope.X2}

                                    ' The finished leg runs from Start to Peak. The new leg begins
                                    ' at the old peak, and its Peak starts at this bar's low.
                                    Slope.Start = Slope.Peak     ' reset aZigZag Values
                                    Slope.Peak = curLow
                                    Slope.X1 = Slope.X2

                                    If tdate >= thisChart.curTicker.StartDate Then Surface.Add(MyZigline)

                                    Slope.X2 = tdate

                                End If

                            Else
                                ' A close at or above Peak extends the uptrend: Peak moves to this
                                ' bar's high and the leg end moves to this date.
                                Slope.Peak = curHigh

                                MyZigline.DataSource = New Double() {Slope.Start, Slope.Peak}
                                MyZigline.AbscissaData = New Date() {Slope.X1, Slope.X2}

                                Slope.X2 = tdate

                            End If

                        Else


                            ' Mirrors the uptrend rules. A rise above Peak of more than ZigZag
                            ' percent of Peak, or any rise on the last bar, turns the trend up.
                            ' Otherwise a close at or below Peak moves Peak to this bar's low.
                            If curval > Slope.Peak Then

                                If Math.Abs(curval - Slope.Peak) > Slope.Peak * (ChartSetting.ZigZag / 100) Or i = ArrLast Then

                                    Slope.Uptrend = True

                                    MyZigline.DataSource = New Double() {Slope.Start, Slope.Peak}
                                    MyZigline.AbscissaData = New Date() {Slope.X1, Slope.X2}

                                    Slope.Start = Slope.Peak     ' reset aZigZag Values
                                    Slope.Peak = curHigh
                                    Slope.X1 = Slope.X2

                                    If tdate >= thisChart.curTicker.StartDate Then Surface.Add(MyZigline)

                                    Slope.X2 = tdate

                                End If

                            Else
                                Slope.Peak = curLow

                                MyZigline.DataSource = New Double() {Slope.Start, Slope.Peak}
                                MyZigline.AbscissaData = New Date() {Slope.X1, Slope.X2}

                                Slope.X2 = tdate

                            End If

                        End If

                        ' Only a reversal adds a zigzag segment to the surface. The data set in
                        ' the extending branches is just dropped with this line.
                        MyZigline = Nothing

                    End If

                End If

                ' Each average segment runs from this bar's date to the next bar's date, using the
                ' previous and current points kept by the average object.
                If ChartSetting.MA1.isVisible And i > 0 Then
                    MA1Line.DataSource = New Double() {ChartSetting.MA1.PrevPoint, ChartSetting.MA1.CurPoint}
                    MA1Line.AbscissaData = New Date() {tdate, thisChart.FXTrades(nextVal).TradeDate}

                    If tdate >= thisChart.curTicker.StartDate Then Surface.Add(MA1Line)

                End If

                If ChartSetting.MA2.isVisible And i > 0 Then
                    MA2Line.DataSource = New Double() {ChartSetting.MA2.PrevPoint, ChartSetting.MA2.CurPoint}
                    MA2Line.AbscissaData = New Date() {tdate, thisChart.FXTrades(nextVal).TradeDate}
                    If tdate >= thisChart.curTicker.StartDate Then Surface.Add(MA2Line)

                End If

                i += 1

                MA1Line = Nothing
                MA2Line = Nothing

                ' With Progressive set, the surface redraws after every bar, so the chart builds
                ' up on screen as it goes.
                If ChartSetting.Progressive Then Surface.Refresh()

            End While
            ' After the loop, each visible average gets one more value, the final next close,
            ' which is the last bar's own close.
            If ChartSetting.MA1.isVisible Then ChartSetting.MA1.CalculateMA(nextclose)
            If ChartSetting.MA2.isVisible Then ChartSetting.MA2.CalculateMA(nextclose)

            ' When High is off, the axis is padded on each side by the full high-low range, with
            ' the floor clamped to 0. For example, low 1.10 and high 1.20 give an axis from 1.00
            ' to 1.30. Low 0.05 and high 0.20 give 0 to 0.35, because 0.05 - 0.15 would be
            ' negative.
            If ChartSetting.High = False Then
                Surface.YAxis1.WorldMin = thisChart.curTicker.LowestPoint
                Surface.YAxis1.WorldMax = thisChart.curTicker.HighestPoint
                Dim dist As Double
                dist = Surface.YAxis1.WorldMax - Surface.YAxis1.WorldMin
                Surface.YAxis1.WorldMin = IIf(Surface.YAxis1.WorldMin - dist < 0, 0, Surface.YAxis1.WorldMin - dist)
                Surface.YAxis1.WorldMax = (Surface.YAxis1.WorldMax + dist)
            Else
                Surface.YAxis1.WorldMin = thisChart.curTicker.LowestPoint
                Surface.YAxis1.WorldMax = thisChart.curTicker.HighestPoint

            End If

            ' The right axis is the same object as the left one, so both show the same scale.
            Surface.YAxis2 = Surface.YAxis1

            Surface.Refresh()

            STprogressbar.Value = 0
            STprogressbar.Visible = False

            Me.Cursor = Cursors.Default

            ' The title shows the last trade date and price, the change with a "+" in front when
            ' it is positive, the trade time, and the last open, low and high.
            frmParent.Text = thisChart.curTicker.LastTradeDate & " [" & thisChart.curTicker.LastTrade & " " _
                                & IIf(thisChart.curTicker.Change > 0, "+" & thisChart.curTicker.Change, thisChart.curTicker.Change) _
                                & " at " & thisChart.curTicker.LastTradeTime _
                                & "] [Open " & thisChart.curTicker.LastOpen _
                                & "] [Low " & thisChart.curTicker.LastLow _
                                & "] [High " & thisChart.curTicker.LastHigh & "]"

        Catch ex As Exception
            ' Any exception restores the cursor and is handed to ReportError with this method's
            ' name.
            Me.Cursor = Cursors.Default
            ReportError("Main PlotFXChart", ex)
        End Try

    End Sub


End Class
