' Downloads a ticker's price history and its latest quote as CSV files into TickerFolder, stores
' them in the Tickers and History tables of SystemFXDataset, and then redraws the main chart.
' PerformDownload, run from btnContinue, takes a new symbol and range from this form.
' PerformRefresh re-fetches the ticker already held in thisChart.curTicker. Both check the
' remaining usage days before calling DownloadData. DownloadData writes the fetched values into
' thisChart.curTicker, updates or rebuilds the matching Tickers row and its History rows through
' the binding sources and table adapters, and deletes the temporary files.
Imports System.Web
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Net
Public Class DownloadForm

    ''' <summary>
    ''' Fills the three tables that the binding sources filter and search later; if any fill throws,
    ''' the form closes and the error is reported.
    ''' </summary>
    Private Sub DownloadForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.HistoryTableAdapter.Fill(Me.SystemFXDataset.History)
            Me.TickersTableAdapter.Fill(Me.SystemFXDataset.Tickers)
            Me.SysSetupTableAdapter.Fill(Me.SystemFXDataset.SysSetup)
        Catch ex As Exception
            Me.Close()
            ReportError("DownloadForm_Load", ex)
        End Try

    End Sub

    Private Sub DownloadForm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Create an Instance of LinearGradientBrush

        Dim rect As Rectangle = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)

        ' Specify the diagonal orientation

        Dim lgb As New LinearGradientBrush(rect, Color.GhostWhite, Color.LightCyan, LinearGradientMode.BackwardDiagonal)

        ' Fill the rectangle with the gradient

        e.Graphics.FillRectangle(lgb, rect)
        ' A new brush is created on every paint, so it is disposed each time as well.
        lgb.Dispose()
    End Sub
    ''' <summary>
    ''' Puts the form into its connecting state: the connect label shows, both buttons hide and the
    ''' message changes. Nothing here starts a download.
    ''' </summary>
    Private Sub btnTryAgain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTryAgain.Click
        Try
            lblConnect.Visible = True
            btnTryAgain.Visible = False
            btnCancel.Visible = False
            lblMsg.Text = "Connecting..."
        Catch ex As Exception
            ReportError("Transmission TryAgain_Click", ex)
            Me.Close()
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            Me.Close()
            ReportError("Transmission btnCancel_Click", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Downloads the symbol typed in txtSymbol for the range chosen in cboRange, then reloads the
    ''' main form's ticker list, selects the new ticker and redraws the chart.
    ''' </summary>
    Public Sub PerformDownload()
        Try
            ' A blank or whitespace-only symbol is rejected, and focus goes back to the text box.
            If Trim(txtSymbol.Text) = "" Then
                MsgBox("Please enter a ticker symbol", MsgBoxStyle.Information, "No Ticker to Download")
                txtSymbol.Focus()
                Return
            End If
            lblMsg.Text = "Preparing to download .."
            ' DoEvents lets the label repaint before the blocking download work starts.
            Application.DoEvents()

            Me.Cursor = Cursors.WaitCursor
            ' With zero usage days left, nothing is fetched; the form closes and the main window's
            ' caption reports the failure.
            If ProdStatus.StatusInfo.DaysLeft = 0 Then
                MsgBox("Please Recharge", MsgBoxStyle.Information, "You have run out of usage days")
                Main.Text = "Download has Failed"
                Me.Close()
                Return
            End If

            ' The previous symbol is kept so it can be put back on curTicker if the download
            ' fails, which leaves the chart's ticker unchanged.
            Dim sSymbol As String = thisChart.curTicker.Symbol

            thisChart.curTicker.Symbol = txtSymbol.Text

            lblMsg.Text = "Downloading .."
            Application.DoEvents()

            ' The duration is the range index plus one, so the first cboRange entry gives 1; the
            ' same value is passed to DownloadData and stored in the Range column.
            thisChart.curTicker.Duration = cboRange.SelectedIndex + 1
            If Not DownloadData(cboRange.SelectedIndex + 1) Then
                Me.Cursor = Cursors.Default
                lblMsg.Text = "Download Failed"
                thisChart.curTicker.Symbol = sSymbol
                Return
            Else
                lblMsg.Text = "Download successful"
                With Main
                    ' DownloadData has rebuilt curTicker.Desc as the symbol followed by the range
                    ' description, and that Desc is the key used to find the row again after Main
                    ' reloads its tickers.
                    sSymbol = thisChart.curTicker.Symbol
                    Dim sDesc As String = thisChart.curTicker.Desc
                    .LoadTickers()
                    ' Positions the shared binding source on the new ticker's row before
                    ' UpdateTicker reads from it.
                    TickersBindingSource.Position = TickersBindingSource.Find("Desc", sDesc)

                    ' Select the ticker

                    UpdateTicker(TickersBindingSource)
                    .TScboTickers.Text = thisChart.curTicker.Desc
                    .TSbtnDaily.Enabled = True
                    .TSbtnWeekly.Enabled = True
                    .TSbtnMonthly.Enabled = True
                    ' The form closes before the chart is drawn; DrawChart gets False here and
                    ' True in PerformRefresh.
                    Me.Close()
                    .DrawChart(False)

                End With
            End If

            Me.Cursor = Cursors.Default
            Me.Close()
        Catch ex As Exception
            ' An error restores the cursor and is reported, but the form stays open.
            Me.Cursor = Cursors.Default
            ReportError("DownloadForm PerformDownload ", ex)
            Return
        End Try
    End Sub
    ''' <summary>
    ''' Re-fetches data for the ticker already on the chart, using its stored Duration, and reports
    ''' progress through frmParent's caption rather than through this form.
    ''' </summary>
    Public Sub PerformRefresh()
        Try
            If ProdStatus.StatusInfo.DaysLeft = 0 Then
                MsgBox("Please Recharge", MsgBoxStyle.Information, "You have run out of usage days")
                Return
            End If
            If thisChart.curTicker.Symbol Is Nothing Then Return
            ' Refilling first means the filters and finds inside DownloadData work on the current
            ' database rows.
            Me.HistoryTableAdapter.Fill(Me.SystemFXDataset.History)
            Me.TickersTableAdapter.Fill(Me.SystemFXDataset.Tickers)
            frmParent.Text = "Getting latest price data for " & thisChart.curTicker.Desc & ".."
            Me.Text = ""
            If ProdStatus.StatusInfo.DaysLeft = 0 Then
                MsgBox("Please Recharge", MsgBoxStyle.Information, "You have run out of usage days")
                Main.Text = "Price Data Fetch has Failed"
                Return
            End If
            If Not DownloadData(thisChart.curTicker.Duration) Then
                frmParent.Text = "Data Fetch Failed"
            Else
                frmParent.Text = "Price Data Refresh Succeeded"
                TickersBindingSource.Position = TickersBindingSource.Find("Desc", thisChart.curTicker.Desc)
                ' The combo index is taken from the binding source position of the row whose Desc
                ' matches, so the selection is right only while the combo items are in the same
                ' order as the binding source rows.
                Main.TScboTickers.SelectedIndex = TickersBindingSource.Position
                Main.DrawChart(True)
            End If
        Catch ex As Exception
            ReportError("TransmissionForm PerformRefresh", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches two CSV files for curTicker.Symbol and stores their data. It returns True once the
    ''' data is saved, and False when there is no connection, the request fails or any other error
    ''' occurs, after a message or an error report. Duration goes to GetDurationDesc as a string,
    ''' into the ticker filter and into the Range column.
    ''' </summary>
    Private Function DownloadData(ByVal Duration) As Boolean
        Dim sFile, sFile2 As String
        Dim sr1, sr2 As StreamReader
        Try
            If TransmissionForm.InternetConnection() = False Then
                MsgBox("You are not connected to the internet", MsgBoxStyle.Information, "No Internet Connection Detected")
                Return False
            End If
            Dim WC As New WebClient
            Dim url As String
            Dim sDesc As String
            Dim dEndDate As Date

            ' sDesc is appended to the symbol to form Desc, and dEndDate supplies the month and
            ' year of the first date in the history request.
            sDesc = GetDurationDesc(CStr(Duration), dEndDate)

            Dim sDay As String = Format(DateAndTime.Day(dEndDate), "00")
            Dim dayNow As String = Format(DateAndTime.Day(Now), "00")

            ' Months are sent counted from zero, so March gives "02" and January gives "00".
            Dim sMonth As String = Format(Month(dEndDate) - 1, "00")
            Dim monthNow As String = Format(Month(Now) - 1, "00")


            ' The history request runs from day 1 of dEndDate's month to today. The symbol is
            ' URL-encoded so that characters such as ^ or & stay intact in the query string.
            url = "http://ichart.finance.yahoo.com/table.csv?s=" & HttpUtility.UrlEncode(thisChart.curTicker.Symbol) & "&a=" & sMonth & "&b=1&c=" & Year(dEndDate) & "&d=" & monthNow & "&e=" & dayNow & "&f=" & Year(Now) & "&g=d&ignore=.csv"

            ' Both files are named after the symbol, with a trailing 1 on the quote file, e.g.
            ' MSFT.csv and MSFT1.csv.
            sFile = TickerFolder & "\" & thisChart.curTicker.Symbol & ".csv"
            WC.DownloadFile(url, sFile)

            url = "http://finance.yahoo.com/d/quotes.csv?s=" & HttpUtility.UrlEncode(thisChart.curTicker.Symbol) & "&f=sl1d1t1c1ohgv&e=.csv"
            sFile2 = TickerFolder & "\" & thisChart.curTicker.Symbol & "1.csv"
            WC.DownloadFile(url, sFile2)

            WC.Dispose()

            Dim line As String

            sr2 = New StreamReader(sFile2)

            line = sr2.ReadLine()

            Dim PriceArr

            ' Only the first line of the quote file is read. The code uses field 1 as last trade,
            ' 2 as date, 3 as time, 4 as change, 5 to 7 as open, high and low, and 8 as volume.
            PriceArr = Split(line, ",")

            ' Marks the combo changes made below as coming from code; the same-day path sets the
            ' Tag back to "User".
            Main.TScboTickers.Tag = "Not User"

            With thisChart.curTicker
                .Desc = .Symbol & sDesc
                ' The quote uses "." as its decimal point, and swapping in the current culture's
                ' separator lets CType parse it, so "12.34" becomes "12,34" under a comma culture.
                ' FormatNumber then rounds it to ChartSetting.DecimalPlaces.
                .LastTrade = CType(Replace(PriceArr(1), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator), Double)
                .LastTrade = FormatNumber(thisChart.curTicker.LastTrade, ChartSetting.DecimalPlaces)
                .LastTradeDate = ConvertDate(PriceArr(2).ToString)
                ' The time field arrives in double quotes, and they are stripped.
                .LastTradeTime = Replace(PriceArr(3), """", "")
                ' When the open is "N/A", open, high and low all take the last trade, the quote's
                ' change is copied as it is, and volume is 0.
                If PriceArr(5) = "N/A" Then
                    ' Don't have data to enter into database
                    .LastOpen = .LastTrade
                    .LastHigh = .LastTrade
                    .LastLow = .LastTrade
                    .Change = PriceArr(4)
                    .LastVolume = 0
                Else
                    .LastOpen = CType(Replace(PriceArr(5), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator), Double)
                    .LastOpen = FormatNumber(thisChart.curTicker.LastOpen, ChartSetting.DecimalPlaces)
                    .LastHigh = CType(Replace(PriceArr(6), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator), Double)
                    .LastHigh = FormatNumber(thisChart.curTicker.LastHigh, ChartSetting.DecimalPlaces)
                    .LastLow = CType(Replace(PriceArr(7), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator), Double)
                    .LastLow = FormatNumber(thisChart.curTicker.LastLow, ChartSetting.DecimalPlaces)
                    ' Otherwise the change is recomputed as last trade minus open, e.g. 10.50 -
                    ' 10.20 = 0.30 at two places.
                    .Change = Math.Round((.LastTrade - .LastOpen), ChartSetting.DecimalPlaces)
                    .LastVolume = PriceArr(8)
                End If
                ' Longer ranges use coarser bars: two, three and five years chart weekly, a decade
                ' monthly, and anything else daily.
                Select Case thisChart.curTicker.Duration
                    Case aDuration.TwoYears, aDuration.ThreeYears, aDuration.FiveYears
                        thisChart.curTicker.Period = aPeriod.Weekly
                    Case aDuration.Decade
                        thisChart.curTicker.Period = aPeriod.Monthly
                    Case Else
                        thisChart.curTicker.Period = aPeriod.Daily
                End Select
            End With

            With TickersBindingSource
                ' Finds the stored ticker with the same symbol and range. Single quotes are
                ' doubled for the filter expression, so O'NEIL is written as 'O''NEIL'.
                .Filter = "Symbol='" & Replace(thisChart.curTicker.Symbol, "'", "''") & "' And Range=" & Duration
                If .Count > 0 Then
                    HistoryBindingSource.Filter = "TickerID=" & TickersBindingSource.Current("RecID")
                End If
                ' A matching ticker that has no history rows is deleted, so the code below treats
                ' the symbol as new.
                If (.Count > 0) And (HistoryBindingSource.Count = 0) Then
                    .RemoveCurrent()
                    .EndEdit()
                    TickersTableAdapter.Update(SystemFXDataset)
                End If
                If .Count > 0 Then
                    ' If the stored ticker already has today's trade date, only its quote fields
                    ' and today's History row are updated in place. The function then returns
                    ' without loading the history file.
                    If CType(.Current("LastTradeDate"), Date) = Now.Date Then
                        .Current("Symbol") = thisChart.curTicker.Symbol
                        .Current("Desc") = thisChart.curTicker.Symbol & sDesc
                        .Current("Range") = Duration
                        .Current("LastTrade") = thisChart.curTicker.LastTrade.ToString
                        .Current("LastVolume") = thisChart.curTicker.LastVolume

                        .Current("LastTradeDate") = thisChart.curTicker.LastTradeDate
                        .Current("LastTradeTime") = thisChart.curTicker.LastTradeTime
                        .Current("Change") = thisChart.curTicker.Change.ToString
                        .Current("LastOpen") = thisChart.curTicker.LastOpen.ToString
                        .Current("LastHigh") = thisChart.curTicker.LastHigh.ToString
                        .Current("LastLow") = thisChart.curTicker.LastLow.ToString
                        .Current("Period") = thisChart.curTicker.Period

                        With HistoryBindingSource
                            ' The filter narrows History to this ticker's row for the quote date,
                            ' so Current is that row; the date is compared as text.
                            .Filter = "TickerID=" & TickersBindingSource.Current("RecID") & " And Date='" & thisChart.curTicker.LastTradeDate & "'"

                            .Current("TickerID") = TickersBindingSource.Current("RecID")
                            .Current("Date") = thisChart.curTicker.LastTradeDate
                            .Current("Open") = thisChart.curTicker.LastOpen.ToString
                            .Current("High") = thisChart.curTicker.LastHigh.ToString
                            .Current("Low") = thisChart.curTicker.LastLow.ToString
                            .Current("Close") = thisChart.curTicker.LastTrade.ToString
                            .Current("Volume") = thisChart.curTicker.LastVolume
                            .Current("AdjClose") = thisChart.curTicker.LastTrade.ToString

                            HistoryBindingSource.EndEdit()
                            HistoryTableAdapter.Update(SystemFXDataset.History)
                            HistoryBindingSource.RemoveFilter()
                        End With
                        Dim n As Long
                        ' The position is saved before the save and refill and restored after the
                        ' filter is lifted.
                        n = .Position
                        TickersBindingSource.EndEdit()
                        TickersTableAdapter.Update(SystemFXDataset.Tickers)
                        TickersTableAdapter.Fill(SystemFXDataset.Tickers)
                        .RemoveFilter()
                        .Position = n

                        sr2.Close()
                        sr2.Dispose()
                        Main.TScboTickers.Tag = "User"
                        Return True
                    Else
                        ' Only price fetch. Not data
                        HistoryBindingSource.Filter = "TickerID=" & .Current("RecID")
                        ' Each RemoveCurrent drops the first remaining row of the filtered view,
                        ' so the loop ends once every History row for this ticker is gone.
                        HistoryBindingSource.MoveFirst()
                        Do While HistoryBindingSource.Count > 0
                            HistoryBindingSource.RemoveCurrent()
                        Loop
                        HistoryBindingSource.EndEdit()
                        HistoryTableAdapter.Update(Me.SystemFXDataset)

                        ' The ticker row is deleted after its history. The ticker is then rebuilt
                        ' from scratch below, with a full history load.
                        TickersBindingSource.RemoveCurrent()
                        .EndEdit()
                        TickersTableAdapter.Update(SystemFXDataset)
                        HistoryBindingSource.RemoveFilter()
                        ' Removes the ticker's combo entry, selected or not. The rebuilt ticker's
                        ' description is added back below.
                        Main.TScboTickers.Items.Remove(thisChart.curTicker.Desc)
                    End If
                End If
            End With

            With TickersBindingSource
                Main.TScboTickers.Items.Add(thisChart.curTicker.Desc)
                .AddNew()
                .Current("Symbol") = thisChart.curTicker.Symbol
                .Current("Desc") = thisChart.curTicker.Symbol & sDesc
                .Current("Range") = Duration
                .Current("LastTrade") = thisChart.curTicker.LastTrade.ToString
                .Current("LastVolume") = thisChart.curTicker.LastVolume

                .Current("LastTradeDate") = thisChart.curTicker.LastTradeDate
                .Current("LastTradeTime") = thisChart.curTicker.LastTradeTime
                .Current("Change") = thisChart.curTicker.Change.ToString
                .Current("LastOpen") = thisChart.curTicker.LastOpen.ToString
                .Current("LastHigh") = thisChart.curTicker.LastHigh.ToString
                .Current("LastLow") = thisChart.curTicker.LastLow.ToString
                .Current("Period") = thisChart.curTicker.Period
                .EndEdit()

                ' Saving and then refilling reloads the table. With the filter dropped, the new
                ' row is found again by Desc so that its RecID can key the History rows.
                TickersTableAdapter.Update(SystemFXDataset.Tickers)
                TickersTableAdapter.Fill(SystemFXDataset.Tickers)
                .RemoveFilter()
                .Position = .Find("Desc", thisChart.curTicker.Desc)
            End With
            With HistoryBindingSource
                .MoveFirst()
                ' The first History row added holds the latest quote, with Close and AdjClose both
                ' set to the last trade.
                .AddNew()
                .Current("TickerID") = TickersBindingSource.Current("RecID")

                .Current("Date") = thisChart.curTicker.LastTradeDate
                .Current("Open") = thisChart.curTicker.LastOpen.ToString
                .Current("High") = thisChart.curTicker.LastHigh.ToString
                .Current("Low") = thisChart.curTicker.LastLow.ToString
                .Current("Close") = thisChart.curTicker.LastTrade.ToString
                .Current("Volume") = thisChart.curTicker.LastVolume
                .Current("AdjClose") = thisChart.curTicker.LastTrade
            End With
            sr2.Close()
            sr2 = Nothing

            ' Load from csv to database

            sr1 = New StreamReader(sFile)
            ' The first line of the history file is read and skipped as a header; each later line
            ' becomes one History row.
            line = sr1.ReadLine()
            Dim fields
            Do While Not sr1.EndOfStream
                line = sr1.ReadLine()
                ' Fields by position are 0 date, 1 open, 2 high, 3 low, 4 close, 5 volume and 6
                ' adjusted close. Price fields get the same decimal separator swap as the quote,
                ' while volume is stored unchanged.
                fields = Split(line, ",")
                With HistoryBindingSource
                    .AddNew()
                    .Current("TickerID") = TickersBindingSource.Current("RecID")
                    .Current("Date") = fields(0)
                    fields(1) = Replace(fields(1), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator)
                    .Current("Open") = fields(1)

                    fields(2) = Replace(fields(2), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator)
                    .Current("High") = fields(2)


                    fields(3) = Replace(fields(3), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator)
                    .Current("Low") = fields(3)

                    fields(4) = Replace(fields(4), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator)
                    .Current("Close") = fields(4)

                    .Current("Volume") = fields(5)

                    fields(6) = Replace(fields(6), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator)
                    .Current("AdjClose") = fields(6)
                End With
            Loop
            With TickersBindingSource
                .EndEdit()
                TickersTableAdapter.Update(SystemFXDataset.Tickers)
                TickersTableAdapter.Fill(SystemFXDataset.Tickers)
                .RemoveFilter()
                .Position = .Find("Desc", thisChart.curTicker.Desc)
            End With

            sr1.Close()
            sr1.Dispose()

            ' History rows are saved after the ticker row has been saved and reloaded; only then
            ' are both downloaded files deleted.
            HistoryBindingSource.EndEdit()
            HistoryTableAdapter.Update(SystemFXDataset.History)

            File.Delete(sFile)
            File.Delete(sFile2)
            Return True
        Catch ex As System.Net.WebException
            If sFile <> "" Then File.Delete(sFile)
            ' A "404" anywhere in the exception text is taken to mean that the symbol is unknown,
            ' and the user is told so. Other web errors are reported.
            If InStr(ex.ToString, "404") Then
                MsgBox(thisChart.curTicker.Symbol & " is not valid", MsgBoxStyle.Information, thisChart.curTicker.Symbol & " Not Found")
                Return False
            Else
                ReportError("TransmissionForm weberr DownloadData", ex)
                Return False
            End If
        Catch ex As Exception
            ' The files are closed before they are deleted.
            If sr2 IsNot Nothing Then sr2.Close()
            If sr1 IsNot Nothing Then sr1.Close()
            If sFile <> "" Then File.Delete(sFile)
            ReportError("TransmissionForm DownloadData", ex)
            Return False
        End Try
    End Function



    Private Sub lblUserAgreement_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub lblUserAgreement_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub txtSymbol_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSymbol.KeyPress
        ' Each typed character is upper-cased, so symbols entered from the keyboard end up in
        ' upper case.
        e.KeyChar = UCase(e.KeyChar)
    End Sub

    Private Sub PanelInfo_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelInfo.VisibleChanged
        ' The connecting panel is visible exactly when the info panel is hidden, so only one of
        ' them shows at a time.
        PanelConnecting.Visible = Not sender.visible
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        ' The whole download runs on the UI thread; the DoEvents calls inside PerformDownload keep
        ' the labels repainting.
        PerformDownload()
    End Sub

    Private Sub btnCancelDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelDownload.Click
        Me.Dispose(True)
        Me.Close()
    End Sub
End Class
