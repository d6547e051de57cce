''' <summary>Jobs 9 to 13: simple lines, trend lines with their Fibonacci levels, Tweak and Auto Generate.</summary>
Public Class DrawingTests

    ''' <summary>
    ''' The five ratios, largest first, in the same order as the status labels and as each trend's
    ''' FibLines.
    ''' </summary>
    Private ReadOnly Ratios() As Double = {0.786, 0.618, 0.5, 0.382, 0.236}

    ''' <summary>Draws a new chart and gives the plot area.</summary>
    Private Function NewChart(ByVal symbol As String) As Rectangle
        ' Each chart is line-only, with averages, volume, zigzag and clusters off and two decimal
        ' places, so a colour check and Price's rounding see only the trend and line drawings.
        Program.Start()
        Seed.AddTicker(symbol, aDuration.Three_Months, Seed.Waves(70), #6/30/2026#)
        Seed.Choose(symbol)
        Ui(Sub()
               ChartSetting.Style = ChartStyle.Line
               ChartSetting.MA1.isVisible = False
               ChartSetting.MA2.isVisible = False
               ChartSetting.ShowVolume = False
               ChartSetting.ZigZagVisible = False
               ChartSetting.ShowClusters = False
               ChartSetting.DecimalPlaces = 2
           End Sub)
        Return Seed.DrawnArea()
    End Function

    Private Function At(ByVal area As Rectangle, ByVal across As Double, ByVal up As Double) As Point
        ' Fractions of the plot area measured from its left and bottom edges. Screen Y grows
        ' downward, so up is subtracted: with Left 50, Width 400 and Bottom 300, Height 200, (0.2,
        ' 0.1) gives (130, 280).
        Return New Point(area.Left + CInt(area.Width * across), area.Bottom - CInt(area.Height * up))
    End Function

    Private Function Price(ByVal p As Point) As Double
        ' Converts a point to its price on the chart's y axis, rounded to the chart's decimal
        ' places so it can be compared with the program's labels.
        Return Ui(Function() Math.Round(MainForm.Surface.PhysicalYAxis1Cache.PhysicalToWorld(p, False), ChartSetting.DecimalPlaces))
    End Function

    Private Sub Drag(ByVal start As Point, ByVal finish As Point)
        ' A press, one move and a release: the gesture that draws a line or a trend from start to
        ' finish.
        Program.Mouse("Down", start)
        Program.Mouse("Move", finish)
        Program.Mouse("Up", finish)
    End Sub

    ''' <summary>
    ''' The menu item is picked from the main form inside the UI-thread call, because the form is
    ''' only reached there.
    ''' </summary>
    Private Sub Choose(ByVal item As Func(Of Main, ToolStripItem))
        Ui(Sub() item(MainForm).PerformClick())
    End Sub

    Private Function StatusLabels(ByVal first As Boolean) As ToolStripStatusLabel()
        Return Ui(Function()
                      ' The five Fibonacci labels of the first trend, or else of the second,
                      ' ordered like Ratios.
                      If first Then Return {MainForm.STFib1786, MainForm.STFib1618, MainForm.STFib150, MainForm.STFib1382, MainForm.STFib1236}
                      Return {MainForm.STFib2786, MainForm.STFib2618, MainForm.STFib250, MainForm.STFib2382, MainForm.STFib2236}
                  End Function)
    End Function

    Private Function FibLevels(ByVal trend As aTrend) As Double()
        ' Each Fibonacci line's first data value is its price, which gives one level per ratio.
        Return Ui(Function() trend.FibLines.Select(Function(l) CDbl(l.DataSource(0))).ToArray())
    End Function

    <Fact>
    Public Sub SimpleLinesInTheirColourAndThicknessAndTheirClearButtons()
        Dim area As Rectangle = NewChart("LINES")
        ' The colour dialog's colour is set before OK, and the line button's back colour must then
        ' show red.
        Program.WithDialog(Sub() MainForm.TSbtnLineColor.PerformClick(), "Color",
                           Sub(dialog) Ui(Sub()
                                              MainForm.ColorDialog1.Color = Color.Red
                                              Program.Click(dialog, "OK")
                                          End Sub))
        Assert.Equal(Color.Red.ToArgb(), Ui(Function() MainForm.TSbtnLineColor.BackColor.ToArgb()))
        Choose(Function(m) m.ThickToolStripMenuItem)
        Choose(Function(m) m.DrawAnyLine)
        Dim start As Point = At(area, 0.2, 0.2), finish As Point = At(area, 0.8, 0.8)
        Drag(start, finish)
        ' The first simple line is at index 1, and its stored ends must round to the prices under
        ' the drag's ends.
        Dim line As Simpleline = Ui(Function() thisChart.SimpleLines(1))
        Assert.Equal(Price(start), Math.Round(line.StartPrice, 2))
        Assert.Equal(Price(finish), Math.Round(line.EndPrice, 2))
        Assert.True(line.Thick)
        ' A small box around the midpoint of the diagonal must hold red, since the drag ran from
        ' (0.2, 0.2) to (0.8, 0.8).
        Assert.True(Seed.Pixels(Seed.Picture(), Color.Red, New Rectangle(At(area, 0.5, 0.5).X - 3, At(area, 0.5, 0.5).Y - 3, 7, 7)) > 5)

        Choose(Function(m) m.DrawVertLine)
        ' Vertical and horizontal lines need only a press, not a drag.
        Program.Mouse("Down", At(area, 0.4, 0.5))
        Choose(Function(m) m.DrawHorizLine)
        Program.Mouse("Down", At(area, 0.5, 0.9))
        Assert.True(Ui(Function() thisChart.SimpleLines(2).Vertical AndAlso thisChart.SimpleLines(3).Horizontal))
        ' The box sits at 0.1 across on the horizontal line's height, away from the diagonal and
        ' the vertical line, so any red in it belongs to the horizontal line.
        Dim horizontal As New Rectangle(At(area, 0.1, 0.9).X, At(area, 0.1, 0.9).Y - 2, 5, 5)
        Assert.True(Seed.Pixels(Seed.Picture(), Color.Red, horizontal) > 3)
        Assert.True(Ui(Function() MainForm.TSClrLastLine.Available AndAlso MainForm.TSClearAllLines.Available AndAlso MainForm.CLRSeparator.Available))
        Choose(Function(m) m.TSClrLastLine)
        ' Clearing the last line removes only the horizontal one; the other two still leave plenty
        ' of red.
        Assert.Equal(0, Seed.Pixels(Seed.Picture(), Color.Red, horizontal))
        Assert.True(Seed.Pixels(Seed.Picture(), Color.Red) > 200)
        Choose(Function(m) m.TSClearAllLines)
        Assert.Equal(0, Seed.Pixels(Seed.Picture(), Color.Red))
        ' Once all lines are cleared, the clear buttons are hidden again.
        Assert.False(Ui(Function() MainForm.TSClrLastLine.Available OrElse MainForm.TSClearAllLines.Available))
        ' Thin lines and no drawing mode are restored after the test.
        Choose(Function(m) m.ThinToolStripMenuItem)
        Choose(Function(m) m.DrawNothing)
    End Sub

    <Fact>
    Public Sub Trend1RetracementsFansProjectionsAndClusters()
        Dim area As Rectangle = NewChart("TREND1")
        ' Clusters are on so the second, nearly identical trend below can produce one.
        Ui(Sub() ChartSetting.ShowClusters = True)
        Choose(Function(m) m.TSRetrace1)
        Dim start As Point = At(area, 0.2, 0.1), finish As Point = At(area, 0.6, 0.9)
        Drag(start, finish)
        ' Each level retraces its ratio of the move from the end back toward the start.
        Dim low As Double = Price(start), high As Double = Price(finish)
        ' Each level is the high less its ratio of the move: from 40 to 60 at 0.618, that is 60 -
        ' 20 × 0.618 = 47.64.
        Dim expected() As Double = Ratios.Select(Function(r) high - (high - low) * r).ToArray()
        Dim levels() As Double = FibLevels(Trend1)
        Dim labels() As ToolStripStatusLabel = StatusLabels(True)
        For i As Integer = 0 To 4
            Dim label As ToolStripStatusLabel = labels(i)
            ' Levels must match to six places, and each label shows its level rounded to two.
            Assert.Equal(expected(i), levels(i), 6)
            Assert.Equal(Math.Round(expected(i), 2).ToString(), Ui(Function() label.Text))
            Assert.True(Ui(Function() label.Available))
        Next
        ' A level starts where the trend line reaches its price.
        Dim lineStart As Date = Ui(Function() CDate(Trend1.FibLines(1).AbscissaData(0)))
        ' The 0.618 level starts at the X reached by going back 0.618 of the drag's width from its
        ' end.
        Dim atLevel As Point = New Point(finish.X - CInt((finish.X - start.X) * 0.618), 0)
        ' The x axis holds dates as binary ticks, so the pixel's world value is turned back into a
        ' Date; a day of slack covers bar spacing.
        Dim expectedStart As Date = Ui(Function() Date.FromBinary(CLng(MainForm.Surface.PhysicalXAxis1Cache.PhysicalToWorld(atLevel, False))))
        Assert.InRange((lineStart - expectedStart).TotalHours, -24, 24)
        Assert.True(Ui(Function() MainForm.TSClearTrend1.Available AndAlso MainForm.Trend1Separator.Available AndAlso MainForm.TweakTrend1ToolStripMenuItem.Enabled))

        ' Clusters: a second trend whose levels fall on the first's.
        Drag(New Point(start.X + 2, start.Y), New Point(finish.X + 2, finish.Y))
        Assert.True(Ui(Function() MainForm.TSBtnClearClusters.Available))
        Choose(Function(m) m.TSBtnClearClusters)
        Assert.False(Ui(Function() MainForm.TSBtnClearClusters.Available))
        Ui(Sub() ChartSetting.ShowClusters = False)

        ' Fans run from the start through each level at the end of the trend.
        Choose(Function(m) m.TSRetraceFans)
        Drag(start, finish)
        Dim fan As Object() = Ui(Function() New Object() {Trend1.FibLines(0).DataSource(0), Trend1.FibLines(0).AbscissaData(0), Trend1.FibLines(0).AbscissaData(1), Trend1.FibLines(0).DataSource(1), Trend1.TrendLine.AbscissaData(1)})
        Assert.Equal(low, CDbl(fan(0)), 6)
        ' The fan's slope runs from the low at the trend's start date to the 0.786 level at its
        ' end date; the first fan line's second point must lie on it.
        Dim slope As Double = (expected(0) - low) / (CDate(fan(4)) - CDate(fan(1))).Ticks
        Assert.Equal(low + slope * (CDate(fan(2)) - CDate(fan(1))).Ticks, CDbl(fan(3)), 6)

        ' Retracements with arcs: the next click is the arcs' centre, with a projection line to it.
        Choose(Function(m) m.TSRetraceWithArcs)
        Drag(start, finish)
        ' After the drag, a further press and release sets the arcs' centre.
        Program.Mouse("Down", At(area, 0.8, 0.5))
        Program.Mouse("Up", At(area, 0.8, 0.5))
        Assert.True(Ui(Function() Trend1.ArcsDrawn AndAlso Trend1.ProjLine IsNot Nothing))

        ' Projections: the levels are the move's ratios added to the clicked price.
        Choose(Function(m) m.TSProject1)
        Drag(start, finish)
        Dim click As Point = At(area, 0.8, 0.4)
        ' The price under the click is read before clicking, in the same rounding the program
        ' uses.
        Dim clicked As Double = Price(click)
        Program.Mouse("Down", click)
        Program.Mouse("Up", click)
        Assert.Equal(clicked, Ui(Function() Trend1.ProjPrice))
        Dim move As Double = Ui(Function() Trend1.EndingPrice - Trend1.StartingPrice)
        levels = FibLevels(Trend1)
        For i As Integer = 0 To 4
            ' Each projected level is the clicked price plus its ratio of the move, rounded to two
            ' places.
            Assert.Equal(Math.Round(clicked + move * Ratios(i), 2), levels(i), 6)
        Next

        Choose(Function(m) m.TSClearTrend1)
        ' Clearing Trend1 empties every Fibonacci line and hides its labels and separator.
        Assert.True(Ui(Function() Trend1.FibLines.All(Function(l) l Is Nothing) AndAlso Not MainForm.STFib1786.Available AndAlso Not MainForm.Trend1Separator.Available))
        Choose(Function(m) m.DrawNothing)
    End Sub

    <Fact>
    Public Sub Trend2LevelsAndTheClosestLevelsOfBothTrends()
        Dim area As Rectangle = NewChart("TREND2")
        Choose(Function(m) m.TSRetrace1)
        Drag(At(area, 0.1, 0.1), At(area, 0.5, 0.9))
        Choose(Function(m) m.TSRetrace2)
        Drag(At(area, 0.3, 0.2), At(area, 0.7, 0.75))
        Dim first() As Double = FibLevels(Trend1), second() As Double = FibLevels(Trend2)
        ' The pair of levels, one from each trend, that lie closest together; the test expects
        ' exactly those two labels to be yellow.
        Dim closest = (From i In Enumerable.Range(0, 5) From j In Enumerable.Range(0, 5)
                       Order By Math.Abs(first(i) - second(j)) Select i, j).First()
        Dim labels1() As ToolStripStatusLabel = StatusLabels(True), labels2() As ToolStripStatusLabel = StatusLabels(False)
        For i As Integer = 0 To 4
            Dim label1 As ToolStripStatusLabel = labels1(i), label2 As ToolStripStatusLabel = labels2(i)
            Assert.Equal(If(i = closest.i, Color.Yellow, Color.White), Ui(Function() label1.BackColor))
            Assert.Equal(If(i = closest.j, Color.Yellow, Color.White), Ui(Function() label2.BackColor))
            Assert.True(Ui(Function() label2.Available))
        Next

        Choose(Function(m) m.TSProject2)
        Dim start As Point = At(area, 0.3, 0.2), finish As Point = At(area, 0.7, 0.75), click As Point = At(area, 0.85, 0.5)
        Drag(start, finish)
        Dim clicked As Double = Price(click)
        Program.Mouse("Down", click)
        Program.Mouse("Up", click)
        ' The middle level of the second projection is the clicked price plus half of Trend2's
        ' move.
        Assert.Equal(Math.Round(clicked + Ui(Function() Trend2.EndingPrice - Trend2.StartingPrice) * 0.5, 2), FibLevels(Trend2)(2), 6)
        Choose(Function(m) m.TSClearTrend2)
        Assert.False(Ui(Function() MainForm.TSClearTrend2.Available OrElse MainForm.STFib2786.Available))
        Choose(Function(m) m.TSClearTrend1)
        Choose(Function(m) m.DrawNothing)
    End Sub

    <Fact>
    Public Sub TweakMovesATrendAndRefusesAPriceThatIsNotANumber()
        Dim area As Rectangle = NewChart("TWEAK")
        Choose(Function(m) m.TSRetrace1)
        Drag(At(area, 0.2, 0.2), At(area, 0.6, 0.8))
        Program.WithDialog(Sub() MainForm.TweakTrend1ToolStripMenuItem.PerformClick(), "Tweak Trend1",
                           Sub(dialog)
                               ' A start price that is not a number must keep the dialog open and
                               ' put the Ok handler's name into the error dialog.
                               Ui(Sub() CType(dialog, Tweak).txtStartPrice.Text = "abc")
                               Ui(Sub() Program.Click(dialog, "Ok"))
                               Assert.True(Ui(Function() dialog.Visible))
                               Assert.Contains("btnOk_Click", Ui(Function() Global.SystemFibonacciFX.My.MyProject.Forms.DialogError.lblError.Text))
                               Ui(Sub()
                                      CType(dialog, Tweak).txtStartPrice.Text = "45"
                                      CType(dialog, Tweak).txtEndPrice.Text = "55"
                                      Program.Click(dialog, "Ok")
                                  End Sub)
                           End Sub)
        ' The error dialog is closed once the second Ok has taken effect.
        Program.CloseError()
        Assert.Equal(New Double() {45, 55}, Ui(Function() CType(Trend1.TrendLine.DataSource, Double())))
        ' The levels come from the trend's ends on the screen, to a pixel.
        Assert.InRange(FibLevels(Trend1)(1), 55 - 10 * 0.618 - 0.1, 55 - 10 * 0.618 + 0.1)
        Choose(Function(m) m.TSClearTrend1)
        Choose(Function(m) m.DrawNothing)
    End Sub

    <Fact>
    Public Sub AutoGenerateDrawsTrend1BetweenTheChartsExtremes()
        NewChart("AUTO")
        Ui(Sub() MainForm.AutoGenerateATrendLineToolStripMenuItem.PerformClick())
        Dim ticker As Ticker = Ui(Function() thisChart.curTicker)
        Dim ends As Double() = Ui(Function() CType(Trend1.TrendLine.DataSource, Double()))
        ' The trend runs from whichever extreme comes first in time, so the expected order of the
        ' ends follows the dates.
        If ticker.LowestDate <= ticker.Highestdate Then
            Assert.Equal(New Double() {ticker.LowestPoint, ticker.HighestPoint}, ends)
        Else
            Assert.Equal(New Double() {ticker.HighestPoint, ticker.LowestPoint}, ends)
        End If
        Assert.True(Ui(Function() MainForm.STFib1786.Available))
        Choose(Function(m) m.TSClearTrend1)
    End Sub

End Class
