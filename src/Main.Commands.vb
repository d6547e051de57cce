Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region " Start "

    ''' <summary>
    ''' Startup runs in a fixed order: fill the tables, settle the chart and drawing settings, give
    ''' the machine its identity, load the product status, then open a transmission. The settings
    ''' and identity steps test binding source counts, so the fills must come first. Any exception
    ''' ends the sequence at that point and goes to ReportError.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' These fills, and the two inside LoadTickers, must run before the Count tests below,
            ' because those counts read the filled tables.
            Me.SettingsTableAdapter.Fill(Me.SystemFXDataSet.Settings)
            Me.DrawingSettingsTableAdapter.Fill(Me.SystemFXDataSet.DrawingSettings)
            Me.SysSetupTableAdapter.Fill(Me.SystemFXDataSet.SysSetup)
            Me.FXHistoryTableAdapter.Fill(Me.SystemFXDataSet.FXHistory)
            LoadTickers()

            ' This runs before the Count test, so whatever it leaves in ChartSetting is what
            ' WriteSettings stores when the database is new.
            CreateInitialSettings()
            ' A new database receives the initial settings; after that they are read from it.
            If SettingsBindingSource.Count = 0 Then
                WriteSettings(SettingsBindingSource.AddNew())
                SettingsBindingSource.EndEdit()
                Me.SettingsTableAdapter.Update(Me.SystemFXDataSet.Settings)
            End If
            ' On an existing database this reads whichever Settings row Current points at after
            ' the fill.
            ReadSettings(SettingsBindingSource.Current)
            If DrawingSettingsBindingSource.Count = 0 Then
                DrawingSettingsBindingSource.AddNew()
                SaveDrawingSettings()
            End If
            ReadDrawingSettings()

            ' The first start on this machine gives it its identity.
            If SysSetupBindingSource.Count = 0 Then
                ' HDSN becomes a fresh GUID in "N" format: 32 hex digits with no hyphens.
                ' SetDBValues adds the missing SysSetup row and saves all of StatusInfo into it,
                ' so the reads below find a row either way.
                NewSetup = True
                ProdStatus.StatusInfo.HDSN = Guid.NewGuid().ToString("N")
                SetDBValues()
            End If
            With ProdStatus.StatusInfo
                ' Appending "" turns a DBNull column into an empty string, so a blank column gives
                ' "" rather than an error.
                .CLK = SysSetupBindingSource.Current("CLK") & ""
                .PID = SysSetupBindingSource.Current("PID") & ""
                .HDSN = SysSetupBindingSource.Current("SetupCodes") & ""
                ' DVal is kept as text. Val reads its leading number, and a blank value gives 0.
                ' CInt then rounds, so "7.5" gives 8.
                .DaysLeft = CInt(Val(SysSetupBindingSource.Current("DVal") & ""))
                .UserName = SysSetupBindingSource.Current("UserName") & ""
            End With
            ' Authorize depends on the DaysLeft value just loaded, so it has to come after the
            ' With block.
            Authorize()

            ' Every start also opens a TransmissionForm and begins a transmission. Unlike the
            ' other senders, this one sets no Transmission value, so the form's own default
            ' applies.
            Dim freeTrial As New TransmissionForm
            freeTrial.Show()
            freeTrial.BeginTransmission()
        Catch ex As Exception
            ' The text passed here names where the failure happened.
            ReportError("Main Load", ex)
        End Try
    End Sub

    ''' <summary>Reloads the tickers with their history and lists them in TScboTickers.</summary>
    Public Sub LoadTickers()
        TScboTickers.Tag = "Not User"
        Me.HistoryTableAdapter.Fill(Me.SystemFXDataSet.History)
        Me.TickersTableAdapter.Fill(Me.SystemFXDataSet.Tickers)
        TScboTickers.Items.Clear()
        ' Items are added in the Tickers table's row order. That lets later handlers use a combo
        ' index directly as TickersBindingSource.Position.
        For Each row As SystemFXDataSet.TickersRow In Me.SystemFXDataSet.Tickers
            TScboTickers.Items.Add(row.Desc)
        Next
        TScboTickers.Tag = "User"
    End Sub

    ''' <summary>Copies the chart settings from a Settings row.</summary>
    Private Sub ReadSettings(ByVal Row As Object)
        ' Row is late-bound. String columns add "" so a DBNull reads as empty, while the other
        ' columns are converted as they stand. Colours are kept as HTML colour strings, such as
        ' "#FF0000" or a colour name. This method and WriteSettings mirror each other column for
        ' column, so a new setting needs a line in both.
        With ChartSetting
            .RecKey = Row("RecKey") & ""
            ' Style is stored as a number and cast back to the ChartStyle enum.
            .Style = CType(Row("Style"), ChartStyle)
            .Wide = Row("Wide")
            .High = Row("High")
            .MA1.MaxPeriods = Row("MA1")
            .MA1.isVisible = Row("MA1Visible")
            .MA1.colour = ColorTranslator.FromHtml(Row("MA1Color"))
            .MA2.MaxPeriods = Row("MA2")
            .MA2.isVisible = Row("MA2Visible")
            .MA2.colour = ColorTranslator.FromHtml(Row("MA2Color"))
            .VolMA.MaxPeriods = Row("VolMA")
            .ShowVolume = Row("ShowVolume")
            .ZigZag = Row("ZigZag")
            .ZigZagVisible = Row("ZigZagVisible")
            .ZigZagColor = ColorTranslator.FromHtml(Row("ZigZagColor"))
            .MainLineColor = ColorTranslator.FromHtml(Row("MainLineColor"))
            .Progressive = Row("Progressive")
            .DecimalPlaces = Row("DecimalPlaces")
            .Coordinates = Row("Coordinates")
            .ShowPivotPoints = Row("ShowPivotPoints")
            .ShowClusters = Row("ShowClusters")
            .DateCol = Row("DateCol") & ""
            .TimeCol = Row("TimeCol") & ""
            .OpenCol = Row("OpenCol") & ""
            .HighCol = Row("HighCol") & ""
            .LowCol = Row("LowCol") & ""
            .CloseCol = Row("CloseCol") & ""
            .PPCol = Row("PPCol") & ""
            .R1Col = Row("R1Col") & ""
            .R2Col = Row("R2Col") & ""
            .R3Col = Row("R3Col") & ""
            .S1Col = Row("S1Col") & ""
            .S2Col = Row("S2Col") & ""
            .S3Col = Row("S3Col") & ""
        End With
    End Sub

    ''' <summary>Copies the chart settings into a Settings row.</summary>
    Private Sub WriteSettings(ByVal Row As Object)
        With ChartSetting
            ' Desc gets a fixed label; ReadSettings never reads it.
            Row("Desc") = "Chart Settings"
            Row("RecKey") = .RecKey
            Row("Style") = .Style
            Row("Wide") = .Wide
            Row("High") = .High
            Row("MA1") = .MA1.MaxPeriods
            Row("MA1Visible") = .MA1.isVisible
            Row("MA1Color") = ColorTranslator.ToHtml(.MA1.colour)
            Row("MA2") = .MA2.MaxPeriods
            Row("MA2Visible") = .MA2.isVisible
            Row("MA2Color") = ColorTranslator.ToHtml(.MA2.colour)
            Row("VolMA") = .VolMA.MaxPeriods
            Row("ShowVolume") = .ShowVolume
            Row("ZigZag") = .ZigZag
            Row("ZigZagVisible") = .ZigZagVisible
            Row("ZigZagColor") = ColorTranslator.ToHtml(.ZigZagColor)
            Row("MainLineColor") = ColorTranslator.ToHtml(.MainLineColor)
            Row("Progressive") = .Progressive
            Row("DecimalPlaces") = .DecimalPlaces
            Row("Coordinates") = .Coordinates
            Row("ShowPivotPoints") = .ShowPivotPoints
            Row("ShowClusters") = .ShowClusters
            Row("DateCol") = .DateCol
            Row("TimeCol") = .TimeCol
            Row("OpenCol") = .OpenCol
            Row("HighCol") = .HighCol
            Row("LowCol") = .LowCol
            Row("CloseCol") = .CloseCol
            Row("PPCol") = .PPCol
            Row("R1Col") = .R1Col
            Row("R2Col") = .R2Col
            Row("R3Col") = .R3Col
            Row("S1Col") = .S1Col
            Row("S2Col") = .S2Col
            Row("S3Col") = .S3Col
        End With
    End Sub

    Private Sub ReadDrawingSettings()
        ' The line colour is kept only in the toolbar button's BackColor, and SaveDrawingSettings
        ' reads it back from there. The two per-trend colour columns are written but not read
        ' here.
        With DrawingSettingsBindingSource
            TSbtnLineColor.BackColor = ColorTranslator.FromHtml(.Current("LineColor"))
            ChartSetting.LineThick = .Current("LineThick")
            ChartSetting.Trend1LineThick = .Current("Trend1LineThick")
            ChartSetting.Trend2LineThick = .Current("Trend2LineThick")
            ChartSetting.LineType = CType(.Current("LineType"), LineTypes)
            ChartSetting.Trend1DrawMode = CType(.Current("Trend1DrawMode"), DrawMode)
            ChartSetting.Trend2DrawMode = CType(.Current("Trend2DrawMode"), DrawMode)
            ChartSetting.DrawingTool = CType(.Current("DrawingTool"), DrawingTools)
            ChartSetting.Trend1DrawArcs = .Current("Trend1DrawArcs")
        End With
    End Sub

    ''' <summary>Keeps the drawing tool, line colour and thicknesses in the DrawingSettings row.</summary>
    Private Sub SaveDrawingSettings()
        With DrawingSettingsBindingSource
            ' All three colour columns get the same colour.
            .Current("LineColor") = ColorTranslator.ToHtml(TSbtnLineColor.BackColor)
            .Current("Trend1LineColor") = .Current("LineColor")
            .Current("Trend2LineColor") = .Current("LineColor")
            .Current("LineThick") = ChartSetting.LineThick
            .Current("Trend1LineThick") = ChartSetting.Trend1LineThick
            .Current("Trend2LineThick") = ChartSetting.Trend2LineThick
            .Current("LineType") = ChartSetting.LineType
            .Current("Trend1DrawMode") = ChartSetting.Trend1DrawMode
            .Current("Trend2DrawMode") = ChartSetting.Trend2DrawMode
            .Current("DrawingTool") = ChartSetting.DrawingTool
            .Current("Trend1DrawArcs") = ChartSetting.Trend1DrawArcs
            ' EndEdit commits the pending edit of the current row; without it, Update at 212 would
            ' not see these values.
            .EndEdit()
        End With
        Me.DrawingSettingsTableAdapter.Update(Me.SystemFXDataSet.DrawingSettings)
    End Sub

    Private Sub CopySettings(ByVal Source As ChartSettings, ByRef Target As ChartSettings)
        ' Target is ByRef, so the caller's own variable receives Source before the averages are
        ' cleared.
        Target = Source
        ' The averages' values are not shared between the two copies.
        Target.MA1.Clear()
        Target.MA2.Clear()
        Target.VolMA.Clear()
    End Sub

    Private Function CreateRecKey(ByVal Setting As ChartSettings) As String
        ' The key is the current time to the millisecond, 17 digits long; a time of 14:05:09.123
        ' ends the key in "140509123". Two calls within the same millisecond return the same key.
        Return Format(Now, "yyyyMMddHHmmssfff")
    End Function

#End Region

#Region " Licence "

    ''' <summary>Keeps the product status in the SysSetup table.</summary>
    Public Sub SetDBValues()
        Try
            ' A row is added only when none exists, so every later call overwrites the current
            ' SysSetup row. Errors are reported but not rethrown, so callers carry on either way.
            If SysSetupBindingSource.Count = 0 Then SysSetupBindingSource.AddNew()
            With SysSetupBindingSource
                .Current("CLK") = ProdStatus.StatusInfo.CLK
                .Current("PID") = ProdStatus.StatusInfo.PID
                .Current("SetupCodes") = ProdStatus.StatusInfo.HDSN
                ' DaysLeft is stored as text; Main_Load reads it back with Val.
                .Current("DVal") = CStr(ProdStatus.StatusInfo.DaysLeft)
                .Current("UserName") = ProdStatus.StatusInfo.UserName
                .EndEdit()
            End With
            Me.SysSetupTableAdapter.Update(Me.SystemFXDataSet.SysSetup)
        Catch ex As Exception
            ReportError("Main SetDBValues", ex)
        End Try
    End Sub

    ''' <summary>Shows the usage days left, and offers Upgrade when few are left.</summary>
    Public Sub Authorize()
        tsBtnConnect.ToolTipText = "Connect to Fibonacci Market Timer (" & ProdStatus.StatusInfo.DaysLeft & " usage days left)"
        ' The Upgrade item is shown for fewer than 10 days, so 9 or any negative count shows it
        ' and 10 hides it.
        UpgradeToolStripMenuItem.Visible = ProdStatus.StatusInfo.DaysLeft < 10
    End Sub

    Public Sub SelectUserName(ByVal NewUser As Boolean)
        ' The box opens with the current name filled in. NewUser only adds a welcome before the
        ' prompt.
        Dim name As String = InputBox(IIf(NewUser, "Welcome to System Fibonacci FX. ", "") & "Please enter your name:", "User Name", ProdStatus.StatusInfo.UserName)
        ' InputBox also returns "" on Cancel, so cancelling and an empty entry both leave the name
        ' and the database as they were.
        If name = "" Then Exit Sub
        ProdStatus.StatusInfo.UserName = name
        SetDBValues()
    End Sub

    Private Sub SelectUserNameTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectUserNameTSM.Click
        SelectUserName(False)
    End Sub

    Private Sub tsBtnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBtnConnect.Click
        ' Each click opens a new TransmissionForm; RefreshUsage runs after the form is shown.
        Dim connect As New TransmissionForm
        connect.Show()
        connect.RefreshUsage()
    End Sub

    Private Sub UpgradeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpgradeToolStripMenuItem.Click
        Dim register As New TransmissionForm
        register.Show()
        register.FreetrialConnect()
    End Sub

    Private Sub FeedbackAndQuestionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FeedbackAndQuestionsToolStripMenuItem.Click
        Dim question As String = InputBox("Your feedback or question:", "Feedback and Questions")
        If question = "" Then Exit Sub
        ' FeedbackEmail is filled before the transmission form is created and started.
        With FeedbackEmail
            .Subject = "Feedback and Questions"
            .Sender = ProdStatus.StatusInfo.UserName
            .Body = question
        End With
        Dim feedback As New TransmissionForm
        feedback.Transmission = TransmissionType.FeedbackQuestions
        feedback.Show()
        feedback.BeginTransmission()
    End Sub

    Private Sub HomePageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomePageToolStripMenuItem.Click
        Const site As String = "http://www.belvirio.com/"
        Try
            Process.Start(site)
        Catch
            ' Where the address can't be started itself, the desktop's opener opens it.
            Try
                Process.Start("xdg-open", site)
            Catch ex As Exception
                ' The error is reported only when both ways of opening the page have failed.
                ReportError("Main HomePage", ex)
            End Try
        End Try
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim myAbout As New About
        myAbout.ShowDialog(Me)
    End Sub

#End Region

#Region " Tickers "

    Private Sub TSbtnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnDownload.Click
        Dim download As New DownloadForm
        download.ShowDialog(Me)
    End Sub

    Private Sub TSBtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBtnRefresh.Click
        ' This form is never shown: PerformRefresh runs, and the form is disposed when Using ends.
        Using download As New DownloadForm
            download.PerformRefresh()
        End Using
        ' Tag is set back to "User" afterwards, so later picks in TScboTickers are handled
        ' whatever the refresh left in it.
        TScboTickers.Tag = "User"
    End Sub

    Private Sub TScboTickers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TScboTickers.SelectedIndexChanged
        ' Tag is compared as a string, so a Tag of Nothing counts as "" and also blocks the
        ' handler. A negative index means nothing is selected.
        If TScboTickers.Tag <> "User" OrElse TScboTickers.SelectedIndex < 0 Then Exit Sub
        ' This relies on the combo and the binding source sharing row order, as LoadTickers sets
        ' up.
        TickersBindingSource.Position = TScboTickers.SelectedIndex
        UpdateTicker(TickersBindingSource)
    End Sub

    ''' <summary>Deletes the current ticker with its price history.</summary>
    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        Try
            ' The binding source is first moved to the selected ticker, so the delete hits the
            ' ticker shown in the combo.
            If TickersBindingSource.Current Is Nothing OrElse TScboTickers.SelectedIndex < 0 Then Exit Sub
            TickersBindingSource.Position = TScboTickers.SelectedIndex
            Dim tickerID As Integer = TickersBindingSource.Current("RecID")
            ' The filter reads, for example, "TickerID=7". Select returns an array rather than the
            ' live rows, so deleting inside the loop does not disturb it.
            For Each row As DataRow In Me.SystemFXDataSet.History.Select("TickerID=" & tickerID)
                row.Delete()
            Next
            For Each row As DataRow In Me.SystemFXDataSet.FXHistory.Select("TickerID=" & tickerID)
                row.Delete()
            Next
            ' The ticker's History and FXHistory rows are written out as deleted before the ticker
            ' row itself.
            Me.HistoryTableAdapter.Update(Me.SystemFXDataSet.History)
            Me.FXHistoryTableAdapter.Update(Me.SystemFXDataSet.FXHistory)
            TickersBindingSource.RemoveCurrent()
            TickersBindingSource.EndEdit()
            Me.TickersTableAdapter.Update(Me.SystemFXDataSet.Tickers)
            ' LoadTickers refills the tables and rebuilds the combo. An empty Ticker then leaves
            ' the chart with no ticker, and ClearSurface wipes the plot.
            LoadTickers()
            thisChart.curTicker = New Ticker
            ClearSurface()
        Catch ex As Exception
            ReportError("Main Delete Ticker", ex)
        End Try
    End Sub

#End Region

#Region " Chart "

    Private Sub TSbtnDrawChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnDrawChart.Click
        DrawChart(False)
    End Sub

    ''' <summary>Keeps the chosen bar period with the ticker and draws the chart again.</summary>
    Private Sub TSbtnPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnDaily.Click, TSbtnWeekly.Click, TSbtnMonthly.Click
        Try
            If TickersBindingSource.Current Is Nothing OrElse TScboTickers.SelectedIndex < 0 Then Exit Sub
            TickersBindingSource.Position = TScboTickers.SelectedIndex
            ' Any button other than Weekly or Monthly, including Daily, sets the daily period.
            If sender Is TSbtnWeekly Then
                TickersBindingSource.Current("Period") = aPeriod.Weekly
            ElseIf sender Is TSbtnMonthly Then
                TickersBindingSource.Current("Period") = aPeriod.Monthly
            Else
                TickersBindingSource.Current("Period") = aPeriod.Daily
            End If
            ' The period is committed and saved before DrawChart runs.
            TickersBindingSource.EndEdit()
            Me.TickersTableAdapter.Update(Me.SystemFXDataSet.Tickers)
            DrawChart(False)
        Catch ex As Exception
            ReportError("Main Period", ex)
        End Try
    End Sub

    Private Sub TSChartSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSChartSettings.Click
        Try
            Dim dialog As New SettingsDialog
            ' The property grid edits the current Settings row directly. OK commits and saves it
            ' and copies it into ChartSetting; any other result undoes the edit with CancelEdit.
            dialog.PropertyGrid1.SelectedObject = SettingsBindingSource.Current
            If dialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                SettingsBindingSource.EndEdit()
                Me.SettingsTableAdapter.Update(Me.SystemFXDataSet.Settings)
                ReadSettings(SettingsBindingSource.Current)
                ' The chart is redrawn only when a ticker is loaded, that is, when its Symbol is
                ' not empty.
                If thisChart.curTicker.Symbol <> "" Then DrawChart(False)
            Else
                SettingsBindingSource.CancelEdit()
            End If
        Catch ex As Exception
            ReportError("Main ChartSettings", ex)
        End Try
    End Sub

    Private Sub ToggleMouseCoordinatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleMouseCoordinatesToolStripMenuItem.Click
        ' Only ChartSetting changes here; the Settings row is left as it is.
        ChartSetting.Coordinates = Not ChartSetting.Coordinates
        STPrice.Visible = ChartSetting.Coordinates
        STdate.Visible = ChartSetting.Coordinates
    End Sub

    Private Sub TSClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSClose.Click
        frmParent.Close()
    End Sub

    ''' <summary>Removes every plot and line from the chart.</summary>
    Private Sub ClearSurface()
        Surface.Clear()
        ' Lines are kept from index 1 on, and AddSimpleLine counts up before storing. Resetting to
        ' one-slot arrays and a count of 0 therefore leaves no lines.
        DrawingLineCount = 0
        ReDim DrawingLine(0)
        ReDim thisChart.SimpleLines(0)
        TSClrLastLine.Visible = False
        TSClearAllLines.Visible = False
        Surface.Refresh()
    End Sub

    ''' <summary>
    ''' The chart ends at the last bar's date and starts its range before it; the highest and
    ''' lowest points are then gathered afresh by CheckMaxValues.
    ''' </summary>
    Private Sub SetStartEndDates(ByVal LastDate As Object)
        With thisChart.curTicker
            ' The time of day is dropped, so the chart ends on the last bar's calendar date.
            .EndDate = CDate(LastDate).Date
            .StartDate = RangeStart(.Duration, .EndDate)
            ' ChartMax is the right end of the chart; the fan and level lines in the drawing code
            ' run up to it.
            ChartMax = .EndDate
            ' The starting values of 0 and Double.MaxValue are replaced by the first bar that
            ' CheckMaxValues accepts.
            .HighestPoint = 0
            .LowestPoint = Double.MaxValue
            .HighestVolume = 0
        End With
    End Sub

    ''' <summary>Keeps the highest and lowest prices and the highest volume of the bars on show.</summary>
    Private Sub CheckMaxValues(ByVal Row As Object, ByVal ReAdjRatio As Double, ByVal Volume As Double)
        Dim tradeDate As Date = CDate(Row("Date"))
        ' Bars before the chart's start date do not count toward its range.
        If tradeDate < thisChart.curTicker.StartDate Then Exit Sub
        With thisChart.curTicker
            ' Prices are scaled before comparing: a High of 1.25 with a ratio of 0.8 counts as
            ' 1.0.
            If Row("High") * ReAdjRatio > .HighestPoint Then
                .HighestPoint = Row("High") * ReAdjRatio
                .Highestdate = tradeDate
            End If
            If Row("Low") * ReAdjRatio < .LowestPoint Then
                .LowestPoint = Row("Low") * ReAdjRatio
                .LowestDate = tradeDate
            End If
            ' Volume here is the bar's running total, so HighestVolume holds the largest whole-bar
            ' volume.
            If Volume > .HighestVolume Then .HighestVolume = Volume
        End With
    End Sub

    ''' <summary>Adds the current daily row to its week's bar (weeks start on Monday).</summary>
    Private Sub FillWeekTrades(ByRef IndexLimit As Integer, ByVal Source As BindingSource, ByRef lastdate As Double, ByRef TradeDate As Double, ByVal ReAdjRatio As Double)
        Dim day As Date = CDate(Source.Current("Date"))
        ' With Monday first, Weekday gives 1 for Monday through 7 for Sunday. A Wednesday gives 3,
        ' and AddDays(-2) moves it to that week's Monday, which serves as the week's key.
        TradeDate = day.AddDays(1 - Weekday(day, FirstDayOfWeek.Monday)).ToOADate()
        FillPeriodTrades(IndexLimit, Source, lastdate, TradeDate, ReAdjRatio)
    End Sub

    ''' <summary>Adds the current daily row to its month's bar.</summary>
    Private Sub FillMonthTrades(ByRef IndexLimit As Integer, ByVal Source As BindingSource, ByRef lastdate As Double, ByRef TradeDate As Double, ByVal ReAdjRatio As Double)
        Dim day As Date = CDate(Source.Current("Date"))
        ' Every day of a month maps to the first of that month, which is the key all its rows
        ' share.
        TradeDate = DateSerial(day.Year, day.Month, 1).ToOADate()
        FillPeriodTrades(IndexLimit, Source, lastdate, TradeDate, ReAdjRatio)
    End Sub

    ''' <summary>
    ''' A row of a new period (TradeDate differs from lastdate) starts a bar dated on that row;
    ''' a later row of the same period widens it and gives it its close. Then the binding source
    ''' steps back to the next newer row, as FillTradesArray reads them.
    ''' </summary>
    Private Sub FillPeriodTrades(ByRef IndexLimit As Integer, ByVal Source As BindingSource, ByRef lastdate As Double, ByVal TradeDate As Double, ByVal ReAdjRatio As Double)
        With Source
            If TradeDate <> lastdate Then
                ' The array grows by one bar. IndexLimit is ByRef, so later rows of the same
                ' period find their bar.
                IndexLimit = thisChart.Trades.GetUpperBound(0) + 1
                ReDim Preserve thisChart.Trades(IndexLimit)
                ' The bar is labelled with this row's own date in DateFormat, not with the period
                ' key.
                thisChart.Trades(IndexLimit).TradeDate = Format(CDate(.Current("Date")), DateFormat)
                thisChart.Trades(IndexLimit).Open = .Current("Open") * ReAdjRatio
                thisChart.Trades(IndexLimit).High = .Current("High") * ReAdjRatio
                thisChart.Trades(IndexLimit).Low = .Current("Low") * ReAdjRatio
                lastdate = TradeDate
            Else
                thisChart.Trades(IndexLimit).High = Math.Max(thisChart.Trades(IndexLimit).High, .Current("High") * ReAdjRatio)
                thisChart.Trades(IndexLimit).Low = Math.Min(thisChart.Trades(IndexLimit).Low, .Current("Low") * ReAdjRatio)
            End If
            ' Each row overwrites Close and AdjClose, so the last row read for a period gives the
            ' bar's close. AdjClose is not scaled by ReAdjRatio.
            thisChart.Trades(IndexLimit).Close = .Current("Close") * ReAdjRatio
            thisChart.Trades(IndexLimit).AdjClose = .Current("AdjClose")
            ' Volume adds up across all the rows of the bar.
            thisChart.Trades(IndexLimit).Volume += .Current("Volume")
            CheckMaxValues(.Current, ReAdjRatio, thisChart.Trades(IndexLimit).Volume)
            .MovePrevious()
        End With
    End Sub

    ''' <summary>The date at a point of the chart.</summary>
    Private Function GetDate(ByVal Plot As NPlot.Windows.PlotSurface2D, ByVal Location As Point) As String
        ' The X axis world value is a tick count, as ChartPoint passes Date.Ticks. Date.FromBinary
        ' reads a plain tick count back as a date.
        Return Date.FromBinary(CLng(Plot.PhysicalXAxis1Cache.PhysicalToWorld(Location, True))).ToString()
    End Function

    ''' <summary>The price at a point of the chart, to the chart's decimal places.</summary>
    Private Function GetPrice(ByVal Plot As NPlot.Windows.PlotSurface2D, ByVal Location As Point) As String
        ' With 4 decimal places, a price of 1.234567 reads as "1.2346".
        Return Math.Round(Plot.PhysicalYAxis1Cache.PhysicalToWorld(Location, True), ChartSetting.DecimalPlaces).ToString()
    End Function

#End Region

End Class
