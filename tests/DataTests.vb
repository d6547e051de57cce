Imports SystemFibonacciFX.SystemFXDataSetTableAdapters

''' <summary>The database through the program's table adapters, and job 7: deleting a ticker.</summary>
Public Class DataTests

    <Fact>
    Public Sub ATickerWithHistoryIsReadBackByAFreshDataSet()
        Program.Start()
        ' AddTicker returns the new ticker's RecID, which is used to find both the ticker and its
        ' history rows.
        Dim recID As Integer = Seed.AddTicker("SAVED", aDuration.Year, New Double() {20, 21.5, 22.25}, #3/6/2026#)
        ' A new data set filled by new adapters reads the rows back from the database, not from
        ' the program's own tables.
        Dim data As New SystemFXDataSet
        Call New TickersTableAdapter().Fill(data.Tickers)
        Call New HistoryTableAdapter().Fill(data.History)
        Dim ticker As SystemFXDataSet.TickersRow = data.Tickers.FindByRecID(recID)
        Assert.Equal("SAVED", ticker.Symbol)
        ' Range is held as a Single, so the duration is converted before the comparison.
        Assert.Equal(CSng(aDuration.Year), ticker.Range)
        ' Ordering by date gives the closes in the order they were added.
        Dim closes = data.History.Where(Function(h) h.TickerID = recID).OrderBy(Function(h) h._Date).Select(Function(h) h.Close)
        Assert.Equal(New Double() {20, 21.5, 22.25}, closes)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheCurrentTickerWithItsHistory()
        Program.Start()
        Dim recID As Integer = Seed.AddTicker("GONE", aDuration.Month, New Double() {5, 6}, #3/6/2026#)
        Seed.Choose("GONE")
        Ui(Sub() MainForm.BindingNavigatorDeleteItem.PerformClick())
        Assert.DoesNotContain("GONE test", Ui(Function() MainForm.TScboTickers.Items.Cast(Of String)().ToList()))
        Dim data As New SystemFXDataSet
        Call New TickersTableAdapter().Fill(data.Tickers)
        Call New HistoryTableAdapter().Fill(data.History)
        ' Both the ticker row and every history row carrying its RecID must be gone.
        Assert.Null(data.Tickers.FindByRecID(recID))
        Assert.Empty(data.History.Where(Function(h) h.TickerID = recID))
    End Sub

End Class
