' Builds default chart settings and redraws the price chart for the ticker chosen in the toolbar
' combo. DrawChart is the entry point: it lines TickersBindingSource up with the combo, resets
' per-chart state, optionally reloads the History and Tickers tables, then branches on the
' ticker's Range to either the FX fill-and-plot pair or FillTradesArray followed by PlotChart.
' FillTradesArray turns the filtered History rows into thisChart.Trades, scaling prices by
' AdjClose/Close. Errors inside FillTradesArray are reported there and rethrown as "Internal
' Error", which DrawChart recognises and does not report again.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DrawChart shrinks this to a single empty element at the start of every redraw.
    ''' </summary>
    Dim Clusters() As NPlot.PointPlot ' collection for the data points

#Region " Properties "

#End Region

#Region " Initialisation "
    ''' <summary>
    ''' Puts hard-coded defaults into ChartSetting, empties the drawing-settings binding source,
    ''' then passes ChartSetting and DefaultSetting to CopySettings. Any exception is reported
    ''' through ReportError and swallowed, so the caller carries on with whatever was assigned
    ''' before the failure.
    ''' </summary>
    Private Sub CreateInitialSettings()
        ' currently only sets up the memory objects
        ' Once the app has been running the ChartSetting will be copied from the database.
        ' need to run this to insure they are present
        Try
            With ChartSetting
                .High = True    ' draw the High/Low chart
                .Wide = True    ' Draw wide candles (False will draw Open/Close lines)
                .MA1.isVisible = True
                .MA1.MaxPeriods = 21
                .MA1.colour = Color.MediumSeaGreen
                .MA2.isVisible = True
                .MA2.MaxPeriods = 34
                .MA2.colour = Color.DarkOrange
                .ShowClusters = False
                .MainLineColor = Color.Navy
                .Style = ChartStyle.Line
                .ZigZag = 1.0
                .ZigZagColor = Color.Blue
                .ZigZagVisible = False
                .Progressive = False
                .DecimalPlaces = 5 ' Number of decimal points to use for Y-Axis
                .Coordinates = True
                .ShowVolume = True
                .VolMA.MaxPeriods = 13
                .VolMA.colour = Color.Red
                .DateCol = "Date"
                .OpenCol = "Open"
                .HighCol = "High"
                .LowCol = "Low"
                .CloseCol = "Close"
                .TimeCol = "Time"
                .PPCol = ""
                .R1Col = ""
                .R2Col = ""
                .R3Col = ""
                .S1Col = ""
                .S2Col = ""
                .S3Col = ""
                ' CreateRecKey receives the whole ChartSetting, so it runs after every other field
                ' above has been assigned.
                .RecKey = CreateRecKey(ChartSetting)    ' maintain the unique key
            End With
            With DrawingSettingsBindingSource
                ' Rows are removed only when more than one is present; a single row is left in
                ' place. Each RemoveCurrent drops the current row, so the loop runs until Count
                ' reaches 0.
                If .Count > 1 Then
                    Do While .Count > 0
                        .RemoveCurrent()
                    Loop
                End If
            End With
            CopySettings(ChartSetting, DefaultSetting)
        Catch ex As Exception
            ReportError("Main CreateInitialSettings", ex)
        End Try
    End Sub
#End Region

#Region " Grid Procedures "

    ''' <summary>
    ''' Refresh True reloads History and Tickers from the database before drawing; False instead
    ''' hands the current ticker to UpdateTicker. Returns with a message when no symbol is loaded,
    ''' and silently when the binding source has no current row.
    ''' </summary>
    Public Sub DrawChart(ByVal Refresh As Boolean)
        Try


            If thisChart.curTicker.Symbol = "" Then
                MsgBox("You have not downloaded any tickers", MsgBoxStyle.Information, _
                       "Download a Ticker First")
                Exit Sub
            End If

            If TickersBindingSource.Current Is Nothing Then
                Exit Sub
            End If

            ' Set the toolbar status to the current chart period
            TickersBindingSource.Position = TScboTickers.SelectedIndex
            ' The position was just set from the combo's selected index, so Current is the ticker
            ' the user picked. Its Period's button is highlighted and the other two reset to Navy;
            ' any other period leaves the colours unchanged.
            Select Case TickersBindingSource.Current("Period")
                Case aPeriod.Daily
                    TSbtnDaily.ForeColor = Color.MediumAquamarine
                    TSbtnWeekly.ForeColor = Color.Navy
                    TSbtnMonthly.ForeColor = Color.Navy
                Case aPeriod.Weekly
                    TSbtnDaily.ForeColor = Color.Navy
                    TSbtnWeekly.ForeColor = Color.MediumAquamarine
                    TSbtnMonthly.ForeColor = Color.Navy
                Case aPeriod.Monthly
                    TSbtnDaily.ForeColor = Color.Navy
                    TSbtnWeekly.ForeColor = Color.Navy
                    TSbtnMonthly.ForeColor = Color.MediumAquamarine
            End Select

            ' CopySettings gets SavedSettings and ChartSetting, and the flag is cleared so this
            ' happens only on the first redraw after entering saved-chart mode.
            If InSavedChartMode Then
                CopySettings(SavedSettings, ChartSetting)
                InSavedChartMode = False
            End If

            ' Per-chart state is reset before drawing: one empty cluster slot, trend arcs marked
            ' not drawn with their clear buttons hidden, and the moving-average buffers emptied.
            ReDim Clusters(0)
            Trend1.ArcsDrawn = False
            TSClearTrend1.Visible = False
            TSClearTrend2.Visible = False
            ChartSetting.MA1.Clear()
            ChartSetting.MA2.Clear()
            ChartSetting.VolMA.Clear()

            ClearSurface()
            Surface.Visible = True

            ' Hourly is remapped from Duration: Seven_Days, Two_Weeks and Month give Weekly,
            ' Three_Months gives Monthly, anything else Daily. For example, Hourly over
            ' Three_Months is charted monthly. curTicker.Period itself is overwritten, so later
            ' code sees the remapped value.
            If thisChart.curTicker.Period = aPeriod.Hourly Then
                Select Case thisChart.curTicker.Duration
                    Case aDuration.Seven_Days
                        thisChart.curTicker.Period = aPeriod.Weekly
                    Case aDuration.Two_Weeks
                        thisChart.curTicker.Period = aPeriod.Weekly
                    Case aDuration.Month
                        thisChart.curTicker.Period = aPeriod.Weekly
                    Case aDuration.Three_Months
                        thisChart.curTicker.Period = aPeriod.Monthly
                    Case Else
                        thisChart.curTicker.Period = aPeriod.Daily
                End Select
            End If

            If Refresh Then
                ' Fill reloads the tables and can move the binding source, so the position is set
                ' from the combo again.
                Me.HistoryTableAdapter.Fill(Me.SystemFXDataSet.History)
                Me.TickersTableAdapter.Fill(Me.SystemFXDataSet.Tickers)
                TickersBindingSource.Position = TScboTickers.SelectedIndex
            End If

            If TickersBindingSource.Position > -1 And Not Refresh Then
                UpdateTicker(TickersBindingSource)
            End If

            ' A ticker whose Range equals aDuration.Unknown is treated as FX; all others go
            ' through FillTradesArray and PlotChart.
            thisChart.FX = TickersBindingSource.Current("Range") = aDuration.Unknown

            If thisChart.FX Then
                FillFXArray()
                PlotFXChart()
            Else
                FillTradesArray()
                PlotChart()
            End If
            ChartSetting.MA1.Clear()
            ChartSetting.MA2.Clear()

        Catch ex As Exception
            ' FillTradesArray has already reported its own failure before rethrowing with this
            ' message, so skipping it avoids a second report.
            If ex.Message <> "Internal Error" Then ReportError("Main DrawChart", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Trades(0) stays the empty element left by ReDim, so filled data begins at index 1.
    ''' </summary>
    Private Sub FillTradesArray()
        ' this procedure loops thru the Trades data set and extracts each day in the history
        ' It fills the thischart.trades array
        Try
            Dim IndexLimit As Integer
            Dim ReAdjRatio As Double
            ReDim thisChart.Trades(0)
            Dim lastdate As Double = Double.MaxValue
            Dim TradeDate As Double
            Dim ctr As Integer ' loop counter

            With HistoryBindingSource
                ' With no History rows for the current RecID, the ticker row itself is deleted,
                ' the Tickers table is saved, and nothing is filled.
                .Filter = "TickerID=" & TickersBindingSource.Current("RecID")
                If .Count = 0 Then
                    TickersBindingSource.RemoveCurrent()
                    TickersBindingSource.EndEdit()
                    Me.TickersTableAdapter.Update(Me.SystemFXDataSet)
                    Exit Sub
                End If
                ' The first row's Date goes to SetStartEndDates. The walk then starts at the last
                ' row and counts ctr down from Count, so the loop runs Count times.
                .MoveFirst()
                SetStartEndDates(.Current("Date"))
                .MoveLast()
                ctr = .Count
                Do While ctr > 0
                    ' ReAdjRatio will scale the trades up or down to the AdjClose Price. Will remove
                    ' the effects of capital gains or loss issued for shares
                    ReAdjRatio = .Current("AdjClose") / .Current("Close")
                    ' For example, AdjClose 50 with Close 100 gives 0.5, so an Open of 80 is
                    ' stored as 40. A zero AdjClose would zero every price, so the ratio falls
                    ' back to 1.
                    If ReAdjRatio = 0 Then ReAdjRatio = 1
                    Select Case thisChart.curTicker.Period
                        Case aPeriod.Daily
                            ' Each Daily row is appended at UpperBound+1 through ReDim Preserve.
                            ' Prices are scaled, while AdjClose and Volume are stored unscaled.
                            IndexLimit = thisChart.Trades.GetUpperBound(0)
                            ReDim Preserve thisChart.Trades(IndexLimit + 1)
                            thisChart.Trades(IndexLimit + 1).TradeDate = Format(CDate(.Current("Date")), DateFormat)
                            thisChart.Trades(IndexLimit + 1).Open = .Current("Open") * ReAdjRatio
                            thisChart.Trades(IndexLimit + 1).Low = .Current("Low") * ReAdjRatio
                            thisChart.Trades(IndexLimit + 1).High = .Current("High") * ReAdjRatio
                            thisChart.Trades(IndexLimit + 1).Close = .Current("Close") * ReAdjRatio
                            thisChart.Trades(IndexLimit + 1).AdjClose = .Current("AdjClose")
                            thisChart.Trades(IndexLimit + 1).Volume = .Current("Volume")
                            CheckMaxValues(.Current, ReAdjRatio, .Current("Volume"))
                            Debug.Print(.Current("Volume"))
                            ' Only the Daily branch steps the binding source here. Weekly and
                            ' Monthly pass it, IndexLimit, lastdate (starting at Double.MaxValue),
                            ' TradeDate and the ratio to their helpers, while ctr still drops by
                            ' one per pass.
                            .MovePrevious()
                        Case aPeriod.Weekly
                            FillWeekTrades(IndexLimit, HistoryBindingSource, lastdate, TradeDate, ReAdjRatio)
                        Case aPeriod.Monthly
                            FillMonthTrades(IndexLimit, HistoryBindingSource, lastdate, TradeDate, ReAdjRatio)
                    End Select
                    ctr -= 1
                Loop
            End With
        Catch ex As Exception
            ' The rethrown plain "Internal Error" makes DrawChart stop the plot without reporting
            ' the failure again.
            ReportError("Main FillTradesArray", ex)
            Throw New ApplicationException("Internal Error")
        End Try
    End Sub

#End Region

End Class
