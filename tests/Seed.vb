Imports SystemFibonacciFX.SystemFXDataSetTableAdapters

''' <summary>Saves tickers with daily bars through the program's own table adapters.</summary>
Public Module Seed

    ''' <summary>
    ''' Saves a ticker whose bars have these closes, oldest first, one a weekday up to LastDay,
    ''' newest first as a download saves them; a bar opens at the close before it and reaches 1 above
    ''' and below. Returns its RecID.
    ''' </summary>
    Public Function AddTicker(ByVal symbol As String, ByVal range As aDuration, ByVal closes() As Double, ByVal lastDay As Date) As Integer
        Dim data As New SystemFXDataSet
        Dim tickers As New TickersTableAdapter
        Dim history As New HistoryTableAdapter
        tickers.Fill(data.Tickers)
        history.Fill(data.History)
        Dim last As Double = closes(closes.Length - 1)
        Dim ticker As SystemFXDataSet.TickersRow = data.Tickers.AddTickersRow(symbol, range, symbol & " test", last, Format(lastDay, DateFormat), "4:00pm", 0, last, last + 1, last - 1, aPeriod.Daily, 1000)
        tickers.Update(data.Tickers)
        Dim day As Date = lastDay
        For i As Integer = closes.Length - 1 To 0 Step -1
            Dim open As Double = closes(Math.Max(0, i - 1))
            data.History.AddHistoryRow(ticker.RecID, Format(day, "yyyy-MM-dd"), open, Math.Max(open, closes(i)) + 1, Math.Min(open, closes(i)) - 1, closes(i), 1000 + i, closes(i))
            Do
                day = day.AddDays(-1)
            Loop While day.DayOfWeek = DayOfWeek.Saturday OrElse day.DayOfWeek = DayOfWeek.Sunday
        Next
        history.Update(data.History)
        Return ticker.RecID
    End Function

    ''' <summary>Draws the chosen ticker's chart and gives its plot area on the chart's surface.</summary>
    Public Function DrawnArea() As Rectangle
        Return Ui(Function()
                      MainForm.TSbtnDrawChart.PerformClick()
                      Dim x As NPlot.PhysicalAxis = MainForm.Surface.PhysicalXAxis1Cache
                      Dim y As NPlot.PhysicalAxis = MainForm.Surface.PhysicalYAxis1Cache
                      Return New Rectangle(x.PhysicalMin.X, y.PhysicalMin.Y, x.PhysicalLength, y.PhysicalLength)
                  End Function)
    End Function

    ''' <summary>Closes that rise and fall in waves around 50.</summary>
    Public Function Waves(ByVal count As Integer) As Double()
        Return Enumerable.Range(0, count).Select(Function(i) Math.Round(50 + 10 * Math.Sin(i / 6.0), 2)).ToArray()
    End Function

    ''' <summary>The chart as it is drawn, in a picture of the chart's size.</summary>
    Public Function Picture() As Bitmap
        Return Ui(Function()
                      Dim surface = MainForm.Surface
                      Dim image As New Bitmap(surface.Width, surface.Height)
                      Using g As Graphics = Graphics.FromImage(image)
                          surface.Draw(g, New Rectangle(0, 0, surface.Width, surface.Height))
                      End Using
                      Return image
                  End Function)
    End Function

    ''' <summary>How many pixels of the picture have this colour, or one close to it.</summary>
    Public Function Pixels(ByVal image As Bitmap, ByVal colour As Color, Optional ByVal tolerance As Integer = 40) As Integer
        Return Pixels(image, colour, New Rectangle(0, 0, image.Width, image.Height), tolerance)
    End Function

    ''' <summary>How many pixels of this part of the picture have this colour, or one close to it.</summary>
    Public Function Pixels(ByVal image As Bitmap, ByVal colour As Color, ByVal part As Rectangle, Optional ByVal tolerance As Integer = 40) As Integer
        Dim count As Integer = 0
        For y As Integer = Math.Max(0, part.Top) To Math.Min(image.Height, part.Bottom) - 1
            For x As Integer = Math.Max(0, part.Left) To Math.Min(image.Width, part.Right) - 1
                Dim c As Color = image.GetPixel(x, y)
                If Math.Abs(CInt(c.R) - colour.R) + Math.Abs(CInt(c.G) - colour.G) + Math.Abs(CInt(c.B) - colour.B) < tolerance Then count += 1
            Next
        Next
        Return count
    End Function

    ''' <summary>The few pixels around a date and price of the chart.</summary>
    Public Function Around(ByVal day As Date, ByVal price As Double) As Rectangle
        Return Ui(Function()
                      Dim x As Single = MainForm.Surface.PhysicalXAxis1Cache.WorldToPhysical(day.Ticks, False).X
                      Dim y As Single = MainForm.Surface.PhysicalYAxis1Cache.WorldToPhysical(price, False).Y
                      Return New Rectangle(CInt(x) - 3, CInt(y) - 3, 7, 7)
                  End Function)
    End Function

    ''' <summary>Lists the saved tickers in the program and chooses this one.</summary>
    Public Sub Choose(ByVal symbol As String)
        Ui(Sub()
               MainForm.LoadTickers()
               MainForm.TScboTickers.SelectedIndex = MainForm.TScboTickers.Items.IndexOf(symbol & " test")
           End Sub)
    End Sub

End Module
