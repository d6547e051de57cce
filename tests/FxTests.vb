Imports System.IO

''' <summary>Jobs 4 and 16: importing a file of FX bars through the ODBC text driver, and its hourly chart.</summary>
Public Class FxTests

    ''' <summary>Writes a file of bars every four hours for the days, newest first as FX files come.</summary>
    Private Function FxFile(ByVal symbol As String, ByVal days As Integer, ByVal pivots As Boolean) As String
        ' Bars run from i = days*6-1 down to 0, so the file lists the newest bar first. With 90
        ' days that is 540 bars, four hours apart, starting at midnight of the first day.
        Dim lines As New List(Of String)
        Dim first As Date = #1/5/2026#
        For i As Integer = days * 6 - 1 To 0 Step -1
            Dim time As Date = first.AddHours(4 * i)
            ' The closes wave gently around 1.1. At i = 0 the close is 1.1, which gives open
            ' 1.099, high 1.102 and low 1.098.
            Dim close As Double = Math.Round(1.1 + 0.02 * Math.Sin(i / 20.0), 4)
            ' Str always writes a point as the decimal separator, whatever the culture, and puts a
            ' leading space before a positive number, which Trim removes.
            Dim line As String = Format(time, "yyyy-MM-dd") & "," & Format(time, "HH:mm") & "," & _
                Str(close - 0.001).Trim() & "," & Str(close + 0.002).Trim() & "," & Str(close - 0.002).Trim() & "," & Str(close).Trim()
            ' The seven pivot levels sit at fixed offsets from the close, so the test can check R1
            ' against Close + 0.01.
            If pivots Then line &= "," & Str(close + 0.005).Trim() & "," & Str(close + 0.01).Trim() & "," & Str(close + 0.02).Trim() & "," & Str(close + 0.03).Trim() & "," & Str(close - 0.01).Trim() & "," & Str(close - 0.02).Trim() & "," & Str(close - 0.03).Trim()
            lines.Add(line)
        Next
        ' The header is inserted after the loop so that it ends up first; its pivot names are the
        ' ones UsePivotColumns tells the chart to read.
        lines.Insert(0, "Date,Time,Open,High,Low,Close" & IIf(pivots, ",PP,R1,R2,R3,S1,S2,S3", ""))
        Dim name As String = Path.Combine(Program.Folder, symbol & ".csv")
        File.WriteAllLines(name, lines)
        Return name
    End Function

    ''' <summary>Imports the file through the Import button and its file dialog.</summary>
    Private Sub Import(ByVal fileName As String)
        ' ChooseFile clicks Import on the program's thread, types the path into the dialog titled
        ' Open, and presses its Open button; it returns once the import work has ended.
        Program.ChooseFile(Sub() MainForm.TSBtnImport.PerformClick(), "Open", "Open", fileName)
    End Sub

    Private Sub UsePivotColumns(ByVal use As Boolean)
        ' The settings change on the program's thread. With use False the column names are
        ' emptied, so no pivot column is looked up.
        Ui(Sub()
               ChartSetting.Style = ChartStyle.Line
               ChartSetting.ShowPivotPoints = use
               ChartSetting.PPCol = IIf(use, "PP", "")
               ChartSetting.R1Col = IIf(use, "R1", "")
               ChartSetting.R2Col = IIf(use, "R2", "")
               ChartSetting.R3Col = IIf(use, "R3", "")
               ChartSetting.S1Col = IIf(use, "S1", "")
               ChartSetting.S2Col = IIf(use, "S2", "")
               ChartSetting.S3Col = IIf(use, "S3", "")
           End Sub)
    End Sub

    <Fact>
    Public Sub AnImportedFileIsListedAndDrawnWithItsPivotLevels()
        Program.Start()
        UsePivotColumns(True)
        Import(FxFile("EURUSD", 90, True))
        Assert.Contains("EURUSD FX", Ui(Function() MainForm.TScboTickers.Items.Cast(Of String)().ToList()))
        Dim bars As FXPriceData() = Ui(Function() thisChart.FXTrades)
        Assert.True(Ui(Function() thisChart.FX))
        ' The program keeps the bars oldest first from index 1, so 540 bars give an upper bound of
        ' 540, and bars(1) is the first four-hour bar.
        Assert.Equal(540, bars.GetUpperBound(0))
        Assert.Equal(#1/5/2026#, bars(1).TradeDate)
        Assert.Equal(#1/5/2026 4:00:00 AM#, bars(2).TradeDate)
        Assert.Equal(bars(2).Close + 0.01, bars(2).R1, 6)
        ' The bars of the first two months only lead up to the chart.
        Assert.Equal(#3/5/2026#, Ui(Function() thisChart.curTicker.StartDate))
        ' A tolerance of 300 counts near-black shades as well, not only pure black.
        Dim withPivots As Integer = Seed.Pixels(Seed.Picture(), Color.Black, 300)
        ' The central pivot is drawn with the levels: here at a low of the drawn waves.
        Assert.True(Seed.Pixels(Seed.Picture(), Color.Black, Seed.Around(bars(446).TradeDate, bars(446).PP), 300) > 0)
        Ui(Sub()
               ChartSetting.ShowPivotPoints = False
               MainForm.TSbtnDrawChart.PerformClick()
           End Sub)
        Dim without As Integer = Seed.Pixels(Seed.Picture(), Color.Black, 300)
        ' Hiding the pivot levels and redrawing must remove over 1000 dark pixels, while the price
        ' line itself stays drawn.
        Assert.True(withPivots > without + 1000)
        Assert.True(Seed.Pixels(Seed.Picture(), ChartSetting.MainLineColor) > 200)

        ' A file without pivot columns gives no pivot levels.
        UsePivotColumns(False)
        Import(FxFile("GBPUSD", 90, False))
        ' When neither the file nor the settings name pivot columns, the pivot fields keep 0.
        Assert.Equal(0.0, Ui(Function() thisChart.FXTrades(1).R1))
        Assert.Contains("GBPUSD FX", Ui(Function() MainForm.TScboTickers.Items.Cast(Of String)().ToList()))
    End Sub

    <Fact>
    Public Sub AFileWithNoRowsIsReportedNotDrawn()
        Program.Start()
        UsePivotColumns(False)
        Dim name As String = Path.Combine(Program.Folder, "EMPTY.csv")
        ' The file holds only a header line, so the import finds no rows.
        File.WriteAllText(name, "Date,Time,Open,High,Low,Close" & vbLf)
        Import(name)
        ' The failure is reported in DialogError, naming where it came from, and the ticker is not
        ' added to the list.
        Assert.Contains("Main ReadChartData", Ui(Function() Global.SystemFibonacciFX.My.MyProject.Forms.DialogError.lblError.Text))
        Assert.DoesNotContain("EMPTY FX", Ui(Function() MainForm.TScboTickers.Items.Cast(Of String)().ToList()))
        ' The error is closed so it does not cover the chart for the next test.
        Program.CloseError()
    End Sub

    <Fact>
    Public Sub DraggingMoreThanTenDaysDrawsTheHourlyChartOfThatRange()
        Program.Start()
        UsePivotColumns(False)
        Import(FxFile("USDJPY", 90, False))
        Dim chart As Rectangle = Seed.DrawnArea()
        ' D is pressed through Main's key handling; then the mouse drags across the plot area from
        ' a quarter to half of its width.
        Program.Key(Keys.D)
        Program.Mouse("Down", New Point(chart.Left + chart.Width \ 4, chart.Top + chart.Height \ 2))
        Program.Mouse("Move", New Point(chart.Left + chart.Width \ 2, chart.Top + chart.Height \ 2))
        Dim bars As FXPriceData() = Ui(Function() thisChart.FXTrades)
        Dim first As Date = Ui(Function() thisChart.curTicker.StartDate)
        Dim last As Date = Ui(Function() thisChart.curTicker.EndDate)
        ' Ten days of four-hour bars make 60 bars, the lower bound checked next. An upper bound
        ' below 540 shows the bars were cut to the dragged range.
        Assert.True((last - first).TotalDays > 10)
        Assert.InRange(bars.GetUpperBound(0), 60, 539)
        Assert.True(bars(1).TradeDate >= first AndAlso bars(bars.GetUpperBound(0)).TradeDate <= last)
        ' The chart now spans the dragged range.
        Assert.InRange(Ui(Function() MainForm.Surface.XAxis1.WorldMax), last.Ticks - TimeSpan.TicksPerDay, last.Ticks + TimeSpan.TicksPerDay)
    End Sub

End Class
