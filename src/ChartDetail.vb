''' <summary>
''' Groups one chart's ticker, settings, price arrays, lines and trendlines in a serializable class
''' whose FX flag is set only by the constructor.
''' </summary>
<Serializable()>
Public Class ChartDetail
    Friend FX As Boolean
    Friend curTicker As New Ticker
    Friend ChartSetting As ChartSettings
    Friend FXTrades() As FXPriceData
    Friend Trades() As PriceData
    ''' <summary>
    ''' An upper bound of 0 makes this array, like ClusterLocations, start with exactly one element.
    ''' </summary>
    Friend SimpleLines(0) As Simpleline
    Friend FirstTrend As New Trendline()
    Friend SecondTrend As New Trendline()
    Public ClusterLocations(0) As Double

    Public Sub New(ByVal isFX As Boolean)
        FX = isFX
    End Sub

End Class
