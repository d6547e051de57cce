''' <summary>Jobs 5, 6, 8 and 14: drawing a ticker's chart, its bars, its settings, the pointer's coordinates and the chart menu's keys.</summary>
Public Class ChartTests

    ''' <summary>
    ''' Sets the style and presses Draw Chart in one UI-thread call, so each picture a test reads
    ''' afterwards is drawn in the style it just chose.
    ''' </summary>
    Private Sub Draw(ByVal style As ChartStyle)
        Ui(Sub()
               ChartSetting.Style = style
               MainForm.TSbtnDrawChart.PerformClick()
           End Sub)
    End Sub

    <Fact>
    Public Sub EachStyleIsDrawnWithAveragesVolumeAndZigzag()
        Program.Start()
        Seed.AddTicker("STYLE", aDuration.Three_Months, Seed.Waves(120), #6/30/2026#)
        Seed.Choose("STYLE")
        ' All four extras are on before the first draw, so the single Line picture holds the
        ' price, both averages, the volume bars and the zigzag, and each is checked below by its
        ' own colour.
        Ui(Sub()
               ChartSetting.MA1.isVisible = True
               ChartSetting.MA2.isVisible = True
               ChartSetting.ShowVolume = True
               ChartSetting.ZigZagVisible = True
               ChartSetting.ZigZag = 5
           End Sub)
        Draw(ChartStyle.Line)
        Dim line As Bitmap = Seed.Picture()
        ' The thresholds are loose lower bounds (more than 200 or 100), so they hold whatever
        ' exact shape the seeded waves take.
        Assert.True(Seed.Pixels(line, ChartSetting.MainLineColor) > 200)
        Assert.True(Seed.Pixels(line, ChartSetting.MA1.colour) > 100)
        Assert.True(Seed.Pixels(line, ChartSetting.MA2.colour) > 100)
        Assert.True(Seed.Pixels(line, ChartSetting.ZigZagColor) > 100)
        ' Volume bars may be painted in either of two colours, so the two counts are summed rather
        ' than each being required.
        Assert.True(Seed.Pixels(line, Color.LightPink) + Seed.Pixels(line, Color.LightGray) > 100)
        ' The Line style brings no red into the picture; the candlestick draw at the end of the
        ' test is where red must appear.
        Assert.Equal(0, Seed.Pixels(line, Color.Red))
        ' With ShowVolume on, the parent window's title carries a "[Vol" part.
        Assert.Contains("[Vol", Ui(Function() MainForm.MdiParent.Text))

        ' The next chart's volume average is its own. Drawn alone, on a tenth of the price scale, none
        ' of it stands above that chart's volume bars, in the lowest tenth of its prices.
        Dim lineColour As Color = Ui(Function() ChartSetting.MainLineColor)
        ' With the averages and zigzag off and a transparent price line, the volume drawing is the
        ' only thing left to colour the plot.
        Ui(Sub()
               ChartSetting.MA1.isVisible = False
               ChartSetting.MA2.isVisible = False
               ChartSetting.ZigZagVisible = False
               ChartSetting.MainLineColor = Color.Transparent
           End Sub)
        ' A month of 20 closes, each divided by ten, puts this chart on a price scale unlike
        ' STYLE's.
        Seed.AddTicker("TENTH", aDuration.Month, Seed.Waves(20).Select(Function(c) c / 10).ToArray(), #6/30/2026#)
        Seed.Choose("TENTH")
        Dim area As Rectangle = Seed.DrawnArea()
        ' barsTop is the screen Y of the price a tenth of the way from the lowest to the highest
        ' point: for prices from 2 to 4 that is 2.2. Screen Y grows downward, so the band above
        ' the bars runs from the area's top down to barsTop.
        Dim barsTop As Integer = Ui(Function() CInt(MainForm.Surface.PhysicalYAxis1Cache.WorldToPhysical(thisChart.curTicker.LowestPoint + (thisChart.curTicker.HighestPoint - thisChart.curTicker.LowestPoint) * 0.1, False).Y))
        ' The two-pixel margins keep the plot's border and the bars' top edge out of the checked
        ' rectangle.
        Dim above As Rectangle = Rectangle.FromLTRB(area.Left + 2, area.Top + 2, area.Right - 2, barsTop - 2)
        ' Every position in the rectangle must count as white, so the expected count is its width
        ' times its height.
        Assert.Equal(above.Width * above.Height, Seed.Pixels(Seed.Picture(), Color.White, above, 10))

        ' Without the averages, volume and zigzag only the price is drawn: a line, points, or both.
        Ui(Sub()
               ' The saved colour is put back so that the price-only draws below can be checked
               ' against MainLineColor.
               ChartSetting.MainLineColor = lineColour
               ChartSetting.ShowVolume = False
           End Sub)
        Seed.Choose("STYLE")
        Draw(ChartStyle.JustPricePoints)
        Dim justPoints As Bitmap = Seed.Picture()
        ' JustPricePoints must leave the main line colour out entirely while still giving more
        ' than 500 black.
        Assert.Equal(0, Seed.Pixels(justPoints, ChartSetting.MainLineColor))
        Assert.True(Seed.Pixels(justPoints, Color.Black, 300) > 500)
        Draw(ChartStyle.PricePoints)
        ' PricePoints must give more than 200 black beyond the points alone, so it draws more than
        ' the bare points.
        Assert.True(Seed.Pixels(Seed.Picture(), Color.Black, 300) > Seed.Pixels(justPoints, Color.Black, 300) + 200)
        Draw(ChartStyle.CandleSticks)
        ' Only here, with candlesticks, must red appear, in contrast to the Line picture above.
        Assert.True(Seed.Pixels(Seed.Picture(), Color.Red) > 100)
    End Sub

    <Fact>
    Public Sub WeeklyAndMonthlyBarsGatherTheDailyRows()
        Program.Start()
        ' Twenty weekdays from Monday 2 February to Friday 27 February 2026, then two of March.
        Dim closes() As Double = Enumerable.Range(1, 22).Select(Function(i) CDbl(i)).ToArray()
        ' The closes run 1 to 22 and end on 3 March, so every row falls inside a year's range.
        Seed.AddTicker("BARS", aDuration.Year, closes, #3/3/2026#)
        Seed.Choose("BARS")
        Ui(Sub() MainForm.TSbtnWeekly.PerformClick())
        Dim weeks As PriceData() = Ui(Function() thisChart.Trades)
        ' Five weeks hold the rows: four full weeks of February and the 2 to 3 March pair. The
        ' second week is weeks(2), so bars start at index 1 and the upper bound equals the number
        ' of bars.
        Assert.Equal(5, weeks.GetUpperBound(0))
        ' The second week: Monday 9 (open 5, close 6) to Friday 13 February (close 10); volume 1000 + i a day.
        Assert.Equal(#2/9/2026#, weeks(2).TradeDate)
        ' A week takes its first day's open and its last day's close, the highest high and lowest
        ' low of its days, and the sum of their volumes.
        Assert.Equal(5.0, weeks(2).Open)
        Assert.Equal(11.0, weeks(2).High)
        Assert.Equal(4.0, weeks(2).Low)
        Assert.Equal(10.0, weeks(2).Close)
        Assert.Equal(5000.0 + 5 + 6 + 7 + 8 + 9, weeks(2).Volume)
        Ui(Sub() MainForm.TSbtnMonthly.PerformClick())
        Dim months As PriceData() = Ui(Function() thisChart.Trades)
        ' Two months at indices 1 and 2. February opens at 1 and closes at its 20th row; March
        ' opens at 20 and its high of 23 comes from the 22 close.
        Assert.Equal(2, months.GetUpperBound(0))
        Assert.Equal(1.0, months(1).Open)
        Assert.Equal(20.0, months(1).Close)
        Assert.Equal(20.0, months(2).Open)
        Assert.Equal(23.0, months(2).High)
        Ui(Sub() MainForm.TSbtnDaily.PerformClick())
        ' Daily gives one bar per row again, 22 in all, and puts the ticker's period back to
        ' Daily.
        Assert.Equal(22, Ui(Function() thisChart.Trades.GetUpperBound(0)))
        Assert.Equal(aPeriod.Daily, Ui(Function() thisChart.curTicker.Period))
    End Sub

    <Fact>
    Public Sub TheMovingAverageTakesTheLastPeriods()
        ' MaxPeriods 3 keeps only the three latest values in the average.
        Dim average As New MovingAverage With {.MaxPeriods = 3}
        For Each value As Double In New Double() {1, 2, 3, 4, 8}
            average.CalculateMA(value)
        Next
        ' After 1, 2, 3, 4 and 8, the previous point is the average of 2, 3 and 4, which is 3, and
        ' the current one is (3 + 4 + 8) / 3 = 5.
        Assert.Equal(3.0, average.PrevPoint)
        Assert.Equal((3.0 + 4 + 8) / 3, average.CurPoint)
        average.Clear()
        ' After Clear, a single value of 10 is both the current average and the previous point.
        average.CalculateMA(10)
        Assert.Equal(10.0, average.PrevPoint)
        Assert.Equal(10.0, average.CurPoint)
    End Sub

    <Fact>
    Public Sub TheZigzagTurnsOnlyAfterAMoveOfItsPercentage()
        Program.Start()
        ' Up from 10 to 20, down to 17 (a 15% fall), up to 19.5.
        Dim closes() As Double = {10, 12, 14, 16, 18, 20, 19, 18, 17, 18, 19, 19.5}
        Seed.AddTicker("ZIG", aDuration.Month, closes, #6/30/2026#)
        Seed.Choose("ZIG")
        Ui(Sub()
               ChartSetting.ZigZagVisible = True
               ' At 10%, a fall from the 21 high must drop below 18.9, and a rise from the 16 low
               ' must pass 17.6; the closes of 18 do both.
               ChartSetting.ZigZag = 10
               MainForm.TSbtnDrawChart.PerformClick()
           End Sub)
        ' The fall from the peak's high (21, on 22 June) to 18 turned the zigzag down; the low of the
        ' 17 close (16, on 25 June) then turned it up again when 18 closed more than 10% above it.
        Dim turns As Bitmap = Seed.Picture()
        ' Zigzag colour near the peak and near the trough shows that the line bends at both
        ' points.
        Assert.True(Seed.Pixels(turns, ChartSetting.ZigZagColor, Seed.Around(#6/22/2026#, 21)) > 0)
        Assert.True(Seed.Pixels(turns, ChartSetting.ZigZagColor, Seed.Around(#6/25/2026#, 16)) > 0)
        Ui(Sub()
               ' At 30%, a turn would need a fall below 14.7 from the 21 high, which the lows
               ' never reach.
               ChartSetting.ZigZag = 30
               MainForm.TSbtnDrawChart.PerformClick()
           End Sub)
        ' With 30% neither move was enough: the leg from 10 runs on to the last bar.
        Dim none As Bitmap = Seed.Picture()
        Assert.Equal(0, Seed.Pixels(none, ChartSetting.ZigZagColor, Seed.Around(#6/25/2026#, 16)))
        ' The single leg still starts at the first bar's 10.
        Assert.True(Seed.Pixels(none, ChartSetting.ZigZagColor, Seed.Around(#6/15/2026#, 10)) > 0)
        ' Turning the zigzag off again keeps the setting from carrying into later draws.
        Ui(Sub() ChartSetting.ZigZagVisible = False)
    End Sub

    <Fact>
    Public Sub TheSettingsDialogChangesTheChartAndIsKept()
        Program.Start()
        Dim before As Integer = Ui(Function() ChartSetting.MA1.MaxPeriods)
        ' The dialog edits a DataRowView in its property grid; MA1 is raised by five periods and
        ' OK applies it.
        Program.WithDialog(Sub() MainForm.TSChartSettings.PerformClick(), "Chart Settings",
                           Sub(dialog) Ui(Sub()
                                                  Dim row As DataRowView = CType(CType(dialog, SettingsDialog).PropertyGrid1.SelectedObject, DataRowView)
                                                  row("MA1") = before + 5
                                                  Program.Click(dialog, "OK")
                                              End Sub))
        Assert.Equal(before + 5, Ui(Function() ChartSetting.MA1.MaxPeriods))
        ' The value must survive a restart, so OK's change lasts beyond the running program.
        Program.Restart()
        Assert.Equal(before + 5, Ui(Function() ChartSetting.MA1.MaxPeriods))
        ' This time the old value is typed in and then cancelled, so MA1 must stay at before + 5.
        Program.WithDialog(Sub() MainForm.TSChartSettings.PerformClick(), "Chart Settings",
                           Sub(dialog) Ui(Sub()
                                                  CType(CType(dialog, SettingsDialog).PropertyGrid1.SelectedObject, DataRowView)("MA1") = before
                                                  Program.Click(dialog, "Cancel")
                                              End Sub))
        Assert.Equal(before + 5, Ui(Function() ChartSetting.MA1.MaxPeriods))
    End Sub

    <Fact>
    Public Sub TheCoordinatesShowThePointersPriceAndDate()
        Program.Start()
        Seed.AddTicker("POINT", aDuration.Month, Seed.Waves(30), #6/30/2026#)
        Seed.Choose("POINT")
        Ui(Sub()
               ChartSetting.Coordinates = True
               MainForm.TSbtnDrawChart.PerformClick()
           End Sub)
        ' The centre of the drawing surface, in the surface's own pixels.
        Dim middle As New Point(Ui(Function() MainForm.Surface.Width \ 2), Ui(Function() MainForm.Surface.Height \ 2))
        Program.Mouse("Move", middle)
        ' The expected price comes from the same y-axis cache, rounded to the chart's decimal
        ' places as the status label shows it.
        Dim price As Double = Ui(Function() MainForm.Surface.PhysicalYAxis1Cache.PhysicalToWorld(middle, True))
        Assert.Equal(Math.Round(price, ChartSetting.DecimalPlaces).ToString(), Ui(Function() MainForm.STPrice.Text))
        Assert.StartsWith("Jun", Ui(Function() MainForm.STdate.Text))
        ' Toggling coordinates off hides the price and blanks the date on the next move; the
        ' second toggle turns them back on.
        Ui(Sub() MainForm.ToggleMouseCoordinatesToolStripMenuItem.PerformClick())
        Program.Mouse("Move", middle)
        Assert.False(Ui(Function() MainForm.STPrice.Visible))
        Assert.Equal("", Ui(Function() MainForm.STdate.Text))
        Ui(Sub() MainForm.ToggleMouseCoordinatesToolStripMenuItem.PerformClick())
    End Sub

    <Fact>
    Public Sub TheChartMenusKeysPerformItsCommands()
        Program.Start()
        Ui(Sub() ChartSetting.Coordinates = True)
        ' F5 flips the Coordinates setting, so two presses bring it back to True.
        Program.Key(Keys.F5)
        Assert.False(Ui(Function() ChartSetting.Coordinates))
        Program.Key(Keys.F5)
        Assert.True(Ui(Function() ChartSetting.Coordinates))
    End Sub

End Class
