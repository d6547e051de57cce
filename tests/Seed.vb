Imports SystemFibonacciFX.SystemFXDataSetTableAdapters

''' <summary>Saves tickers with daily bars through the program's own table adapters.</summary>
Public Module Seed

    ''' <summary>
    ''' Saves a ticker whose bars have these closes, oldest first, one a weekday up to LastDay,
    ''' newest first as a download saves them; each bar spans 1 around its close. Returns its RecID.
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
            data.History.AddHistoryRow(ticker.RecID, Format(day, "yyyy-MM-dd"), closes(i), closes(i) + 1, closes(i) - 1, closes(i), 1000 + i, closes(i))
            Do
                day = day.AddDays(-1)
            Loop While day.DayOfWeek = DayOfWeek.Saturday OrElse day.DayOfWeek = DayOfWeek.Sunday
        Next
        history.Update(data.History)
        Return ticker.RecID
    End Function

    ''' <summary>Lists the saved tickers in the program and chooses this one.</summary>
    Public Sub Choose(ByVal symbol As String)
        Ui(Sub()
               MainForm.LoadTickers()
               MainForm.TScboTickers.SelectedIndex = MainForm.TScboTickers.Items.IndexOf(symbol & " test")
           End Sub)
    End Sub

End Module
