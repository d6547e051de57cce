Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>The rows of an imported price file, as ReadChartData reads them.</summary>
    Private dtemp As New DataTable

#Region " FX "

    ''' <summary>Imports a file of FX bars as a ticker whose Range is Unknown, and draws it.</summary>
    Private Sub TSBtnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBtnImport.Click
        Try
            ' The path is cleared so the dialog does not open on the name of a previously chosen
            ' file.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "Price files (*.csv)|*.csv"
            If OpenFileDialog1.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            thisChart = New ChartDetail(True)
            thisChart.curTicker.Symbol = Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)
            ' ReadChartData fills dtemp, so rows left from an earlier import are cleared first and
            ' cannot be saved under this ticker.
            dtemp.Clear()
            ReadChartData(Path.GetDirectoryName(OpenFileDialog1.FileName))
            ' A file with no rows ends the import before any ticker row is added.
            If dtemp.Rows.Count = 0 Then Exit Sub

            ' The newest bar is the file's first row.
            Dim newest As DataRow = dtemp.Rows(0)
            Dim ticker As DataRowView = TickersBindingSource.AddNew()
            ticker("Symbol") = thisChart.curTicker.Symbol
            ticker("Desc") = thisChart.curTicker.Symbol & " FX"
            ' Every imported ticker gets an Unknown range and a Daily period, whatever spacing the
            ' file's bars have.
            ticker("Range") = aDuration.Unknown
            ticker("Period") = aPeriod.Daily
            ticker("LastTrade") = FileValue(newest, ChartSetting.CloseCol)
            ticker("LastTradeDate") = Format(CDate(newest(ChartSetting.DateCol)), DateFormat)
            ' With no time column in the settings, the stored time is empty text.
            ticker("LastTradeTime") = IIf(ChartSetting.TimeCol = "", "", newest(ChartSetting.TimeCol) & "")
            ticker("LastOpen") = FileValue(newest, ChartSetting.OpenCol)
            ticker("LastHigh") = FileValue(newest, ChartSetting.HighCol)
            ticker("LastLow") = FileValue(newest, ChartSetting.LowCol)
            ' Change is the newest bar's close minus its open; for example, an open of 1.2000 and
            ' a close of 1.2050 give 0.0050.
            ticker("Change") = ticker("LastTrade") - ticker("LastOpen")
            ticker("LastVolume") = 0
            ' EndEdit commits the new row to the Tickers table, so the Update after it writes that
            ' row to the database.
            ticker.EndEdit()
            Me.TickersTableAdapter.Update(Me.SystemFXDataSet.Tickers)
            ' RecID is read only after the ticker row is saved, and every history row below is
            ' tied to that ID.
            Dim tickerID As Integer = ticker("RecID")
            For Each row As DataRow In dtemp.Rows
                ' One history row is added per file row, in file order; a price column the
                ' settings leave unnamed is stored as 0.
                Me.SystemFXDataSet.FXHistory.AddFXHistoryRow(tickerID, row(ChartSetting.DateCol) & "", _
                    IIf(ChartSetting.TimeCol = "", "", row(ChartSetting.TimeCol) & ""), _
                    FileValue(row, ChartSetting.OpenCol), FileValue(row, ChartSetting.HighCol), FileValue(row, ChartSetting.LowCol), _
                    FileValue(row, ChartSetting.CloseCol), FileValue(row, ChartSetting.R1Col), FileValue(row, ChartSetting.R2Col), _
                    FileValue(row, ChartSetting.R3Col), FileValue(row, ChartSetting.PPCol), FileValue(row, ChartSetting.S1Col), _
                    FileValue(row, ChartSetting.S2Col), FileValue(row, ChartSetting.S3Col))
            Next
            ' A single Update writes all the added history rows.
            Me.FXHistoryTableAdapter.Update(Me.SystemFXDataSet.FXHistory)

            LoadTickers()
            ' The new ticker is selected as the last item of the reloaded list, and then DrawChart
            ' draws it.
            TScboTickers.SelectedIndex = TScboTickers.Items.Count - 1
            DrawChart(False)
        Catch ex As Exception
            ' A failure after the ticker row is saved, such as a date column that CDate cannot
            ' read, is only reported, and the rows saved before it remain.
            ReportError("Main Import", ex)
        End Try
    End Sub

    ''' <summary>A number of an imported row; a column the settings leave unnamed gives 0.</summary>
    Private Function FileValue(ByVal Row As DataRow, ByVal Column As String) As Double
        If Column = "" Then Return 0
        ' Appending "" turns a DBNull cell into empty text, which Val reads as 0; Val also stops
        ' at the first character that is not part of a number, so "1.25x" gives 1.25.
        Return Val(Row(Column) & "")
    End Function

    ''' <summary>
    ''' Puts the current ticker's FX bars into thisChart.FXTrades in date order from index 1, and the
    ''' chart's start after the first two months; for the hourly chart only the bars of the dragged
    ''' date range, which becomes the chart's range.
    ''' </summary>
    Private Sub FillFXArray()
        Dim hourly As Boolean = thisChart.curTicker.Period = aPeriod.Hourly
        Dim bars As New List(Of FXPriceData)
        ' Only the history rows of the ticker selected in TickersBindingSource are read.
        For Each row As SystemFXDataSet.FXHistoryRow In Me.SystemFXDataSet.FXHistory.Select("TickerID=" & TickersBindingSource.Current("RecID"))
            Dim bar As New FXPriceData
            bar.TradeDate = CDate(row._Date).Date
            ' A row's Time adds only its time of day to the date, so a Time of 14:00 places the
            ' bar at 14:00 on its date.
            If row.Time <> "" Then bar.TradeDate = bar.TradeDate.Add(CDate(row.Time).TimeOfDay)
            bar.Open = row.Open
            bar.High = row.High
            bar.Low = row.Low
            bar.Close = row.Close
            bar.R1 = row.R1
            bar.R2 = row.R2
            bar.R3 = row.R3
            bar.PP = row.PP
            bar.S1 = row.S1
            bar.S2 = row.S2
            bar.S3 = row.S3
            ' The hourly chart keeps only bars inside the dragged range, and both ends are
            ' included.
            If Not hourly OrElse (bar.TradeDate >= DateRangeStart AndAlso bar.TradeDate <= DateRangeEnd) Then bars.Add(bar)
        Next
        ' The bars are sorted by time because the rows returned by Select are not relied on to be
        ' in date order.
        bars.Sort(Function(a, b) a.TradeDate.CompareTo(b.TradeDate))
        ' ReDim to Count gives Count + 1 slots, and slot 0 stays empty; with no bars the array has
        ' only that empty slot.
        ReDim thisChart.FXTrades(bars.Count)
        For i As Integer = 1 To bars.Count
            thisChart.FXTrades(i) = bars(i - 1)
        Next
        ' For the hourly chart, the dragged range becomes the chart's range even if no bar falls
        ' inside it; for other charts with no bars, StartDate is left unchanged.
        If hourly Then
            thisChart.curTicker.StartDate = DateRangeStart
            thisChart.curTicker.EndDate = DateRangeEnd
        ElseIf bars.Count > 0 Then
            ' As ReadChartData has it: the first two months only lead up to the chart.
            thisChart.curTicker.StartDate = DateAdd(DateInterval.Month, 2, bars(0).TradeDate.Date)
        End If
    End Sub

    ''' <summary>
    ''' D on an FX chart starts the selection of a date range, dragged with the mouse; the chart
    ''' menu's keys perform its commands.
    ''' </summary>
    Private Sub Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.D AndAlso thisChart.FX Then DateRangeSelect = True
        ' Under Mono a closed menu's items don't act on their keys; on Windows they take the key before KeyDown.
        For Each item As ToolStripMenuItem In ContextMenuStrip1.Items
            ' KeyData includes the modifier keys, so Ctrl+S matches only a shortcut of exactly
            ' Ctrl+S. Disabled items are skipped, and only the menu's top-level items are
            ' searched.
            If item.Enabled AndAlso item.ShortcutKeys = e.KeyData Then item.PerformClick()
        Next
    End Sub

#End Region

#Region " Chart Files "

    Private Sub SaveCurrentChartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCurrentChartToolStripMenuItem.Click
        Try
            SaveFileDialog1.Filter = "Fibonacci charts (*.sfx)|*.sfx"
            If SaveFileDialog1.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            ' The current settings are copied into thisChart so that they are saved with it.
            thisChart.ChartSetting = ChartSetting
            ' FileMode.Create replaces an existing file of the same name.
            Using stream As New FileStream(SaveFileDialog1.FileName, FileMode.Create)
                Dim formatter As New BinaryFormatter
                ' BinaryFormatter writes the whole object graph of thisChart, so every object
                ' reachable from it must be serializable.
                formatter.Serialize(stream, thisChart)
            End Using
        Catch ex As Exception
            ReportError("Main Save Chart", ex)
        End Try
    End Sub

    ''' <summary>Draws a saved chart's ticker with its settings, lines and trends.</summary>
    Private Sub LoadASavedChartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadASavedChartToolStripMenuItem.Click
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "Fibonacci charts (*.sfx)|*.sfx"
            If OpenFileDialog1.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Dim saved As ChartDetail
            Using stream As New FileStream(OpenFileDialog1.FileName, FileMode.Open)
                Dim formatter As New BinaryFormatter
                ' A file that does not hold a ChartDetail fails this cast, and the error is
                ' reported.
                saved = CType(formatter.Deserialize(stream), ChartDetail)
            End Using
            ' The saved ticker is found by its description text in the ticker list; a chart whose
            ' ticker has been deleted cannot be loaded.
            Dim index As Integer = TScboTickers.Items.IndexOf(saved.curTicker.Desc)
            If index < 0 Then
                MsgBox(saved.curTicker.Desc & " is not in the list of tickers", MsgBoxStyle.Information, "Ticker Not Found")
                Exit Sub
            End If
            TScboTickers.SelectedIndex = index
            ' The start date, the saved settings and the saved-chart flag are set before
            ' DrawChart, so they are in place when it runs.
            thisChart.curTicker.StartDate = saved.curTicker.StartDate
            SavedSettings = saved.ChartSetting
            InSavedChartMode = True
            DrawChart(False)
            ' The saved lines start at index 1, and they are added after DrawChart so they appear
            ' on the newly drawn surface.
            For i As Integer = 1 To saved.SimpleLines.GetUpperBound(0)
                AddSimpleLine(saved.SimpleLines(i))
            Next
            ' A trend whose StartingDate is Date.MinValue was never drawn, so it is skipped.
            If saved.FirstTrend.StartingDate <> Date.MinValue Then
                thisChart.FirstTrend = saved.FirstTrend
                PlaceTrend(Trend1, saved.FirstTrend)
            End If
            If saved.SecondTrend.StartingDate <> Date.MinValue Then
                thisChart.SecondTrend = saved.SecondTrend
                PlaceTrend(Trend2, saved.SecondTrend)
            End If
            ' The surface is refreshed once, after all the lines and trends have been placed.
            Surface.Refresh()
        Catch ex As Exception
            ReportError("Main Load Chart", ex)
        End Try
    End Sub

#End Region

#Region " Print "

    Private Sub TSPrintBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSPrintBtn.Click
        Try
            Dim document As New Printing.PrintDocument
            document.DocumentName = thisChart.curTicker.Desc
            AddHandler document.PrintPage, AddressOf PrintChart
            PrintDialog1.Document = document
            ' The chart is printed only if the user confirms the dialog.
            If PrintDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then document.Print()
        Catch ex As Exception
            ReportError("Main Print", ex)
        End Try
    End Sub

    Private Sub PrintChart(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)
        ' The surface is scaled into the page margins, and since HasMorePages is never set, the
        ' chart prints on one page.
        Surface.Draw(e.Graphics, e.MarginBounds)
    End Sub

#End Region

End Class
