Imports System.IO

''' <summary>Jobs 15, 17 and 21: chart files, printing and closing the program.</summary>
Public Class FileTests

    <Fact>
    Public Sub ASavedChartIsLoadedAgainWithItsSettingsLinesAndTrends()
        Program.Start()
        Seed.AddTicker("FILE", aDuration.Three_Months, Seed.Waves(70), #6/30/2026#)
        Seed.Choose("FILE")
        Ui(Sub()
               ' Candlesticks are chosen here so that loading can be shown to bring the style back
               ' after it is changed to Line.
               ChartSetting.Style = ChartStyle.CandleSticks
               ChartSetting.DecimalPlaces = 2
           End Sub)
        Dim area As Rectangle = Seed.DrawnArea()
        Ui(Sub() MainForm.DrawHorizLine.PerformClick())
        ' A horizontal line a third of the way down the area, then a trend dragged from low on the
        ' left up to the middle.
        Program.Mouse("Down", New Point(area.Left + area.Width \ 2, area.Top + area.Height \ 3))
        Ui(Sub() MainForm.TSRetrace1.PerformClick())
        Program.Mouse("Down", New Point(area.Left + area.Width \ 5, area.Bottom - area.Height \ 10))
        Program.Mouse("Move", New Point(area.Left + area.Width \ 2, area.Top + area.Height \ 10))
        Program.Mouse("Up", New Point(area.Left + area.Width \ 2, area.Top + area.Height \ 10))
        ' The line's position and the trend's levels are read before saving, to compare after
        ' loading.
        Dim line As Double = Ui(Function() thisChart.SimpleLines(1).LocValue)
        Dim levels() As Double = Ui(Function() Trend1.FibLines.Select(Function(l) CDbl(l.DataSource(0))).ToArray())
        Dim name As String = Path.Combine(Program.Folder, "chart.sfx")
        Program.ChooseFile(Sub() MainForm.SaveCurrentChartToolStripMenuItem.PerformClick(), "Save As", "Save", name)
        Assert.True(File.Exists(name))

        ' Switching to Line, clearing the trend and redrawing leaves no simple lines, so
        ' everything seen after loading comes from the file.
        Ui(Sub()
               ChartSetting.Style = ChartStyle.Line
               MainForm.TSClearTrend1.PerformClick()
               MainForm.TSbtnDrawChart.PerformClick()
           End Sub)
        ' Simple lines start at index 1, so an upper bound of 0 means none.
        Assert.Equal(0, Ui(Function() thisChart.SimpleLines.GetUpperBound(0)))
        Program.ChooseFile(Sub() MainForm.LoadASavedChartToolStripMenuItem.PerformClick(), "Open", "Open", name)
        Assert.Equal(ChartStyle.CandleSticks, Ui(Function() ChartSetting.Style))
        ' Loading restores the chart for further work instead of leaving it in saved-chart mode.
        Assert.False(InSavedChartMode)
        Assert.True(Ui(Function() thisChart.SimpleLines(1).Horizontal))
        Assert.Equal(line, Ui(Function() thisChart.SimpleLines(1).LocValue))
        Dim loaded() As Double = Ui(Function() Trend1.FibLines.Select(Function(l) CDbl(l.DataSource(0))).ToArray())
        For i As Integer = 0 To 4
            ' Levels may differ by up to 0.1, since the trend is rebuilt on a freshly drawn chart.
            Assert.InRange(loaded(i), levels(i) - 0.1, levels(i) + 0.1)
        Next
        ' The loaded trend and line also bring back their labels and the clear-last-line button.
        Assert.True(Ui(Function() MainForm.STFib1786.Available AndAlso MainForm.TSClrLastLine.Available))
        Ui(Sub()
               MainForm.TSClearTrend1.PerformClick()
               MainForm.DrawNothing.PerformClick()
           End Sub)
    End Sub

    <Fact>
    Public Sub PrintingSendsTheChartToThePrinter()
        Program.Start()
        Seed.AddTicker("PRINT", aDuration.Three_Months, Seed.Waves(70), #6/30/2026#)
        Seed.Choose("PRINT")
        Ui(Sub() MainForm.TSbtnDrawChart.PerformClick())
        Dim name As String = Path.Combine(Program.Folder, "chart.ps")
        ' The printer is a device: here a PDF printer (cups-pdf) stands for it, and the chart is
        ' printed to a file through it.
        Program.WithDialog(Sub() MainForm.TSPrintBtn.PerformClick(), "Print",
                           Sub(dialog)
                               ' Print to file is ticked so that OK opens a save dialog for the
                               ' file's name.
                               Ui(Sub() Program.Find(Of CheckBox)(dialog, "Print to file").Checked = True)
                               Program.ChooseFile(Sub() Program.Click(dialog, "OK"), "Save As", "Save", name)
                           End Sub)
        ' WaitFor lets the printing finish; the file must exist and be over 1000 bytes.
        Assert.True(WaitFor(Function() File.Exists(name) AndAlso New FileInfo(name).Length > 1000))
    End Sub

    <Fact>
    Public Sub CloseEndsTheProgram()
        Program.Start()
        ' The parent form is taken before closing, so its disposal can still be checked
        ' afterwards.
        Dim parentForm As Form = Ui(Function() CType(MainForm.MdiParent, Form))
        Ui(Sub() MainForm.TSClose.PerformClick())
        ' Close must dispose the parent window, which ends the program.
        Assert.True(WaitFor(Function() parentForm.IsDisposed))
    End Sub

End Class
