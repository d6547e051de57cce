Imports System.IO
Imports SystemFibonacciFX.com.belvirio.Email

''' <summary>
''' The chart model and the state that the forms share: the chart on show, its settings, the two
''' Fibonacci trends, the product status and the error report.
''' </summary>
Public Module Module1

    ''' <summary>Dates of bars are passed through this format, which keeps the date and drops the time.</summary>
    Public Const DateFormat As String = "d"

    Public thisChart As New ChartDetail(False)
    Public ChartSetting As ChartSettings
    Public DefaultSetting As ChartSettings
    ''' <summary>The settings of a chart loaded from a file; DrawChart applies them once.</summary>
    Public SavedSettings As ChartSettings
    Public InSavedChartMode As Boolean
    ''' <summary>The last date of the x axis, past the last bar to leave room for projections.</summary>
    Public ChartMax As Date
    Public Slope As aSlope
    Public Trend1 As New aTrend
    Public Trend2 As New aTrend
    Public ProdStatus As New ProductStatus
    ''' <summary>True when the program runs for the first time on this machine.</summary>
    Public NewSetup As Boolean
    Public ErrorEmail As New EmailInfo
    Public FeedbackEmail As New EmailInfo

    ''' <summary>Where downloaded price files are kept until they are read.</summary>
    Public ReadOnly Property TickerFolder() As String
        Get
            Return Path.GetTempPath().TrimEnd(Path.DirectorySeparatorChar)
        End Get
    End Property

    ''' <summary>The first date of a range that ends on EndDate.</summary>
    Public Function RangeStart(ByVal Duration As aDuration, ByVal EndDate As Date) As Date
        Select Case Duration
            Case aDuration.Seven_Days : Return EndDate.AddDays(-7)
            Case aDuration.Two_Weeks : Return EndDate.AddDays(-14)
            Case aDuration.Month : Return EndDate.AddMonths(-1)
            Case aDuration.Two_Months : Return EndDate.AddMonths(-2)
            Case aDuration.Three_Months : Return EndDate.AddMonths(-3)
            Case aDuration.Six_Months : Return EndDate.AddMonths(-6)
            Case aDuration.Year : Return EndDate.AddYears(-1)
            Case aDuration.TwoYears : Return EndDate.AddYears(-2)
            Case aDuration.ThreeYears : Return EndDate.AddYears(-3)
            Case aDuration.FiveYears : Return EndDate.AddYears(-5)
            Case aDuration.Decade : Return EndDate.AddYears(-10)
            Case Else : Return Date.MinValue
        End Select
    End Function

    ''' <summary>
    ''' The description of a download range, appended to the symbol, e.g. " 6 Months"; EndDate
    ''' receives the first date of the range that ends today.
    ''' </summary>
    Public Function GetDurationDesc(ByVal Duration As String, ByRef EndDate As Date) As String
        Dim range As aDuration = CType(Val(Duration), aDuration)
        EndDate = RangeStart(range, Today)
        Select Case range
            Case aDuration.Month : Return " 1 Month"
            Case aDuration.Two_Months : Return " 2 Months"
            Case aDuration.Three_Months : Return " 3 Months"
            Case aDuration.Six_Months : Return " 6 Months"
            Case aDuration.Year : Return " 1 Year"
            Case aDuration.TwoYears : Return " 2 Years"
            Case aDuration.ThreeYears : Return " 3 Years"
            Case aDuration.FiveYears : Return " 5 Years"
            Case aDuration.Decade : Return " 1 Decade"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>The quote's date, "M/D/YYYY" in quotes, as the program writes dates.</summary>
    Public Function ConvertDate(ByVal QuoteDate As String) As String
        Dim parts() As String = Split(Replace(QuoteDate, """", ""), "/")
        Return Format(DateSerial(CInt(parts(2)), CInt(parts(0)), CInt(parts(1))), DateFormat)
    End Function

    ''' <summary>Copies the current Tickers row of the binding source into the chart's ticker.</summary>
    Public Sub UpdateTicker(ByVal Tickers As BindingSource)
        With thisChart.curTicker
            .Symbol = Tickers.Current("Symbol")
            .Desc = Tickers.Current("Desc")
            .Duration = CType(Tickers.Current("Range"), aDuration)
            .Period = CType(Tickers.Current("Period"), aPeriod)
            .LastTrade = Tickers.Current("LastTrade")
            .LastTradeDate = Tickers.Current("LastTradeDate")
            .LastTradeTime = Tickers.Current("LastTradeTime")
            .Change = Tickers.Current("Change")
            .LastOpen = Tickers.Current("LastOpen")
            .LastHigh = Tickers.Current("LastHigh")
            .LastLow = Tickers.Current("LastLow")
            .LastVolume = Tickers.Current("LastVolume")
        End With
    End Sub

    ''' <summary>Keeps the error for an error report and shows it in DialogError.</summary>
    Public Sub ReportError(ByVal Where As String, ByVal ex As Exception)
        With ErrorEmail
            .Subject = "Error report"
            .Body = Where & vbCrLf & ex.ToString()
        End With
        DialogError.lblError.Text = Where & vbCrLf & ex.Message
        DialogError.Show()
    End Sub

End Module

Public Enum aPeriod
    Daily
    Weekly
    Monthly
    Hourly
End Enum

''' <summary>The download ranges in the order DownloadForm's cboRange lists them, from 1.</summary>
Public Enum aDuration
    Unknown
    Month
    Two_Months
    Three_Months
    Six_Months
    Year
    TwoYears
    ThreeYears
    FiveYears
    Decade
    Seven_Days
    Two_Weeks
End Enum

''' <summary>The chart styles, as ImageList1 and the ChartStyles table name them.</summary>
Public Enum ChartStyle
    Line
    JustPricePoints
    PricePoints
    CandleSticks
End Enum

''' <summary>The drawing tools, as the Tags of the Drawing Tools menu give them.</summary>
Public Enum DrawingTools
    None
    Line
    Trend1
    Trend2
End Enum

Public Enum LineTypes
    Trend
    Vertical
    Horizontal
End Enum

Public Enum DrawMode
    Retracements
    Fans
    Projections
End Enum

Public Enum TransmissionType
    FreeTrial
    Refresh
    UserLogin
    ErrorName = UserLogin
    ErrorReport
    FeedbackQuestions
End Enum

<Serializable()>
Public Class Ticker
    Public Symbol As String = ""
    Public Desc As String = ""
    Public Duration As aDuration
    Public Period As aPeriod
    Public StartDate As Date
    Public EndDate As Date
    Public LastTrade As Double
    Public LastTradeDate As String
    Public LastTradeTime As String
    Public LastOpen As Double
    Public LastHigh As Double
    Public LastLow As Double
    Public LastVolume As Long
    Public Change As Double
    Public HighestPoint As Double
    Public Highestdate As Date
    Public LowestPoint As Double
    Public LowestDate As Date
    Public HighestVolume As Double
End Class

<Serializable()>
Public Structure PriceData
    Public TradeDate As Date
    Public Open As Double
    Public High As Double
    Public Low As Double
    Public Close As Double
    Public AdjClose As Double
    Public Volume As Double
End Structure

<Serializable()>
Public Structure FXPriceData
    Public TradeDate As Date
    Public Open As Double
    Public High As Double
    Public Low As Double
    Public Close As Double
    Public R1 As Double
    Public R2 As Double
    Public R3 As Double
    Public PP As Double
    Public S1 As Double
    Public S2 As Double
    Public S3 As Double
End Structure

''' <summary>One pivot level of an FX bar and the line drawn to the next bar's level.</summary>
Public Structure PivotPoint
    Public curVal As Double
    Public NexVal As Double
    Public Line As NPlot.LinePlot
End Structure

''' <summary>The zigzag's open leg: it runs from Start at X1 to Peak at X2.</summary>
Public Structure aSlope
    Public Peak As Double
    Public Start As Double
    Public X1 As Date
    Public X2 As Date
    Public Uptrend As Boolean
End Structure

''' <summary>A simple moving average over the last MaxPeriods values given to CalculateMA.</summary>
<Serializable()>
Public Structure MovingAverage
    Public MaxPeriods As Integer
    Public colour As Color
    Public isVisible As Boolean
    ''' <summary>The average before the last value was added.</summary>
    Public PrevPoint As Double
    ''' <summary>The average with the last value.</summary>
    Public CurPoint As Double
    Private values As Queue(Of Double)
    Private sum As Double

    Public Sub CalculateMA(ByVal Value As Double)
        If values Is Nothing Then values = New Queue(Of Double)
        values.Enqueue(Value)
        sum += Value
        If values.Count > Math.Max(1, MaxPeriods) Then sum -= values.Dequeue()
        PrevPoint = If(values.Count = 1, Value, CurPoint)
        CurPoint = sum / values.Count
    End Sub

    Public Sub Clear()
        values = Nothing
        sum = 0
        PrevPoint = 0
        CurPoint = 0
    End Sub
End Structure

<Serializable()>
Public Structure ChartSettings
    Public RecKey As String
    Public Style As ChartStyle
    Public Wide As Boolean
    Public High As Boolean
    Public MA1 As MovingAverage
    Public MA2 As MovingAverage
    Public VolMA As MovingAverage
    Public ShowVolume As Boolean
    Public ZigZag As Double
    Public ZigZagVisible As Boolean
    Public ZigZagColor As Color
    Public MainLineColor As Color
    Public Progressive As Boolean
    Public DecimalPlaces As Integer
    Public Coordinates As Boolean
    Public ShowPivotPoints As Boolean
    Public ShowClusters As Boolean
    Public DateCol As String
    Public TimeCol As String
    Public OpenCol As String
    Public HighCol As String
    Public LowCol As String
    Public CloseCol As String
    Public PPCol As String
    Public R1Col As String
    Public R2Col As String
    Public R3Col As String
    Public S1Col As String
    Public S2Col As String
    Public S3Col As String
    Public DrawingTool As DrawingTools
    Public LineType As LineTypes
    Public LineThick As Boolean
    Public Trend1DrawMode As DrawMode
    Public Trend2DrawMode As DrawMode
    Public Trend1DrawArcs As Boolean
    Public Trend1LineThick As Boolean
    Public Trend2LineThick As Boolean
End Structure

''' <summary>A Fibonacci trend as it is drawn: its line, its five levels and its projection.</summary>
Public Class aTrend
    Public Name As String
    Public TrendLine As NPlot.LinePlot
    Public FibLines(4) As NPlot.LinePlot
    Public LineStart As Point
    Public LineEnd As Point
    Public StartingDate As Date
    Public StartingPrice As Double
    Public EndingPrice As Double
    Public ProjLine As NPlot.LinePlot
    Public ProjMidPt As Point
    Public ProjPrice As Double
    ''' <summary>True when a click starts a new trend line, False while a projection click is awaited.</summary>
    Public Drawn As Boolean = True
    Public ArcsDrawn As Boolean
End Class

''' <summary>A trend as a saved chart keeps it.</summary>
<Serializable()>
Public Class Trendline
    Public StartingDate As Date
    Public StartingPrice As Double
    Public EndingDate As Date
    Public EndingPrice As Double
    Public Color As Color
    Public Thick As Boolean
    Public ProjMidPt As Point
    Public ProjPrice As Double
    Public ProjDate As Date
    Public StartingPt As Point
End Class

''' <summary>A drawn simple line; a trend line keeps both ends, the others their one value.</summary>
<Serializable()>
Public Structure Simpleline
    Public Horizontal As Boolean
    Public Vertical As Boolean
    Public LocValue As Double
    Public Thick As Boolean
    Public color As Color
    Public StartDate As Date
    Public StartPrice As Double
    Public EndDate As Date
    Public EndPrice As Double
End Structure
