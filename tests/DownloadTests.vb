Imports SystemFibonacciFX.SystemFXDataSetTableAdapters

''' <summary>Jobs 2 and 3: downloading a ticker from the price service and refreshing it.</summary>
Public Class DownloadTests

    ''' <summary>Opens the download form, asks for the symbol and range, and runs the answer to Download.</summary>
    Private Sub Download(ByVal symbol As String, ByVal range As Integer, Optional ByVal boxTitle As String = Nothing)
        ' The range is chosen by list index: 0 gives "1 Month" and 3 gives "6 Months" in the tests
        ' below.
        Program.WithDialog(Of DownloadForm)(
            Sub() MainForm.TSbtnDownload.PerformClick(),
            Sub(form)
                Ui(Sub()
                       form.txtSymbol.Text = symbol
                       form.cboRange.SelectedIndex = range
                   End Sub)
                If boxTitle Is Nothing Then
                    Ui(Sub() Program.Click(form, "Download"))
                Else
                    ' With a title, the Download click must raise a message box of that title,
                    ' which is answered. A form that is still showing after that is cancelled, so
                    ' the next call can open a new one.
                    Program.Answer(Sub() Program.Click(form, "Download"), boxTitle)
                    If Not Ui(Function() form.IsDisposed OrElse Not form.Visible) Then Ui(Sub() Program.Click(form, "Cancel"))
                End If
            End Sub)
    End Sub

    Private Function HistoryRows(ByVal desc As String) As Integer
        Dim data As New SystemFXDataSet
        Call New TickersTableAdapter().Fill(data.Tickers)
        Call New HistoryTableAdapter().Fill(data.History)
        Dim tickers = data.Tickers.Where(Function(t) t.Desc = desc).ToList()
        ' Exactly one ticker may have the description, so a repeated download must not add a
        ' second ticker.
        Assert.Single(tickers)
        Return data.History.Where(Function(h) h.TickerID = tickers(0).RecID).Count()
    End Function

    <Fact>
    Public Sub DownloadSavesTheTickerAndDrawsItsChart()
        Program.Start()
        ' Downloads need usage days left; 30 lets them run.
        ProdStatus.StatusInfo.DaysLeft = 30
        Download("IBM", 3)
        Assert.Contains("IBM 6 Months", Ui(Function() MainForm.TScboTickers.Items.Cast(Of String)().ToList()))
        Dim rows As Integer = HistoryRows("IBM 6 Months")
        ' Six months of weekdays and the quote of the last trading day.
        Assert.InRange(rows, 125, 160)
        ' The drawn chart holds the same span of bars as the stored history.
        Assert.InRange(Ui(Function() thisChart.Trades.GetUpperBound(0)), 125, 160)
        ' After the download, the title starts with the last trade date followed by the last trade
        ' in brackets.
        Assert.StartsWith(thisChart.curTicker.LastTradeDate & " [" & thisChart.curTicker.LastTrade & " ", Ui(Function() MainForm.MdiParent.Text))
        ' The same symbol and range again must leave the number of history rows unchanged, with
        ' nothing duplicated.
        Download("IBM", 3)
        Assert.Equal(rows, HistoryRows("IBM 6 Months"))
        ' As on a later day's start, no ticker is chosen and the stored quote is an older day's: the
        ' ticker is rebuilt from the new download.
        Dim data As New SystemFXDataSet
        Dim tickers As New TickersTableAdapter
        tickers.Fill(data.Tickers)
        ' The stored quote is moved back a day and written to the database through the adapter's
        ' Update.
        data.Tickers.Single(Function(t) t.Desc = "IBM 6 Months").LastTradeDate = CStr(Today.AddDays(-1))
        tickers.Update(data.Tickers)
        Ui(Sub() MainForm.TScboTickers.SelectedIndex = -1)
        Download("IBM", 3)
        Assert.Equal(rows, HistoryRows("IBM 6 Months"))
    End Sub

    <Fact>
    Public Sub RefreshFetchesTheCurrentTickerAgain()
        Program.Start()
        ProdStatus.StatusInfo.DaysLeft = 30
        Download("GE", 0)
        Dim rows As Integer = HistoryRows("GE 1 Month")
        Ui(Sub() MainForm.TScboTickers.Text = "GE 1 Month")
        Ui(Sub()
               ' The title is blanked first, so the StartsWith check below proves that Refresh
               ' wrote it again.
               MainForm.MdiParent.Text = ""
               MainForm.TSBtnRefresh.PerformClick()
           End Sub)
        Assert.Equal(rows, HistoryRows("GE 1 Month"))
        Assert.Equal("GE 1 Month", Ui(Function() MainForm.TScboTickers.Text))
        Assert.StartsWith(thisChart.curTicker.LastTradeDate & " [", Ui(Function() MainForm.MdiParent.Text))
        ProdStatus.StatusInfo.DaysLeft = 0
        ' With no usage days left, Refresh must raise the box of that title instead of fetching.
        Program.Answer(Sub() MainForm.TSBtnRefresh.PerformClick(), "You have run out of usage days")
    End Sub

    <Fact>
    Public Sub DownloadAsksForASymbolRefusesAnUnknownOneAndNeedsUsageDays()
        Program.Start()
        ProdStatus.StatusInfo.DaysLeft = 30
        Download("", 0, "No Ticker to Download")
        ' An unknown symbol is refused with its own box and is never added to the ticker list.
        Download("NOSUCH", 0, "NOSUCH Not Found")
        Assert.DoesNotContain("NOSUCH 1 Month", Ui(Function() MainForm.TScboTickers.Items.Cast(Of String)().ToList()))
        Dim proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        ' A proxy on port 1 of the local machine refuses the connection, so the download finds no
        ' internet. The original proxy is put back straight after.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:1")
        Download("IBM", 0, "No Internet Connection Detected")
        Net.WebRequest.DefaultWebProxy = proxy
        ProdStatus.StatusInfo.DaysLeft = 0
        Download("IBM", 0, "You have run out of usage days")
    End Sub

End Class
