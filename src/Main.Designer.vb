<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.TSBtnImport = New System.Windows.Forms.ToolStripButton
        Me.TSBtnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TSbtnDownload = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TScboTickers = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.TSbtnDrawChart = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.TSPrintBtn = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tsBtnConnect = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.TSbtnDaily = New System.Windows.Forms.ToolStripButton
        Me.TSbtnWeekly = New System.Windows.Forms.ToolStripButton
        Me.TSbtnMonthly = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSsplitDraw = New System.Windows.Forms.ToolStripSplitButton
        Me.DrawNothing = New System.Windows.Forms.ToolStripMenuItem
        Me.DrawLineTS = New System.Windows.Forms.ToolStripMenuItem
        Me.DrawAnyLine = New System.Windows.Forms.ToolStripMenuItem
        Me.DrawVertLine = New System.Windows.Forms.ToolStripMenuItem
        Me.DrawHorizLine = New System.Windows.Forms.ToolStripMenuItem
        Me.DrawTrend1TS = New System.Windows.Forms.ToolStripMenuItem
        Me.TSRetrace1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSRetraceWithArcs = New System.Windows.Forms.ToolStripMenuItem
        Me.TSRetraceFans = New System.Windows.Forms.ToolStripMenuItem
        Me.TSRetraceFansWithArcs = New System.Windows.Forms.ToolStripMenuItem
        Me.TSProject1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DrawTrend2TS = New System.Windows.Forms.ToolStripMenuItem
        Me.TSRetrace2 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSProject2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.TSbtnLineColor = New System.Windows.Forms.ToolStripButton
        Me.TSsplitThin = New System.Windows.Forms.ToolStripSplitButton
        Me.ThinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThickToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.TSChartSettings = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton
        Me.FeedbackAndQuestionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UpgradeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HomePageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RightClickChartSurfaceForMoreCommandsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TSClrLastLine = New System.Windows.Forms.ToolStripButton
        Me.CLRSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.TSClearAllLines = New System.Windows.Forms.ToolStripButton
        Me.CASeparator = New System.Windows.Forms.ToolStripSeparator
        Me.TSClearTrend1 = New System.Windows.Forms.ToolStripButton
        Me.Trend1Separator = New System.Windows.Forms.ToolStripSeparator
        Me.TSClearTrend2 = New System.Windows.Forms.ToolStripButton
        Me.Trend2Separator = New System.Windows.Forms.ToolStripSeparator
        Me.TSBtnClearClusters = New System.Windows.Forms.ToolStripButton
        Me.TSClose = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.STprogressbar = New System.Windows.Forms.ToolStripProgressBar
        Me.STFib1236 = New System.Windows.Forms.ToolStripStatusLabel
        Me.STFib1382 = New System.Windows.Forms.ToolStripStatusLabel
        Me.STFib150 = New System.Windows.Forms.ToolStripStatusLabel
        Me.STFib1618 = New System.Windows.Forms.ToolStripStatusLabel
        Me.STFib1786 = New System.Windows.Forms.ToolStripStatusLabel
        Me.STFib2236 = New System.Windows.Forms.ToolStripStatusLabel
        Me.STFib2382 = New System.Windows.Forms.ToolStripStatusLabel
        Me.STFib250 = New System.Windows.Forms.ToolStripStatusLabel
        Me.STFib2618 = New System.Windows.Forms.ToolStripStatusLabel
        Me.STFib2786 = New System.Windows.Forms.ToolStripStatusLabel
        Me.STdate = New System.Windows.Forms.ToolStripStatusLabel
        Me.STPrice = New System.Windows.Forms.ToolStripStatusLabel
        Me.Surface = New NPlot.Windows.PlotSurface2D
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AutoGenerateATrendLineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TweakTrend1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TweakTrend2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToggleMouseCoordinatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveCurrentChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadASavedChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.TickersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SystemFXDataSet = New SystemFibonacciFX.SystemFXDataSet
        Me.SFXDataSet = New SystemFibonacciFX.SystemFXDataSet
        Me.SettingsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.HistoryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SysSetupBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.FXHistoryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DrawingSettingsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SettingsTableAdapter = New SystemFibonacciFX.SystemFXDataSetTableAdapters.SettingsTableAdapter
        Me.FXHistoryTableAdapter = New SystemFibonacciFX.SystemFXDataSetTableAdapters.FXHistoryTableAdapter
        Me.TickersTableAdapter = New SystemFibonacciFX.SystemFXDataSetTableAdapters.TickersTableAdapter
        Me.HistoryTableAdapter = New SystemFibonacciFX.SystemFXDataSetTableAdapters.HistoryTableAdapter
        Me.SysSetupTableAdapter = New SystemFibonacciFX.SystemFXDataSetTableAdapters.SysSetupTableAdapter
        Me.DrawingSettingsTableAdapter = New SystemFibonacciFX.SystemFXDataSetTableAdapters.DrawingSettingsTableAdapter
        Me.SavedSettingsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SavedSettingsTableAdapter = New SystemFibonacciFX.SystemFXDataSetTableAdapters.SavedSettingsTableAdapter
        Me.SelectUserNameTSM = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.TickersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SystemFXDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SFXDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SettingsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistoryBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SysSetupBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FXHistoryBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DrawingSettingsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SavedSettingsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Line.jpg")
        Me.ImageList1.Images.SetKeyName(1, "JustPricePoints.JPG")
        Me.ImageList1.Images.SetKeyName(2, "PricePoints.JPG")
        Me.ImageList1.Images.SetKeyName(3, "CandleSticks.jpg")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBtnImport, Me.TSBtnRefresh, Me.ToolStripSeparator4, Me.TSbtnDownload, Me.ToolStripSeparator2, Me.TScboTickers, Me.ToolStripSeparator10, Me.TSbtnDrawChart, Me.ToolStripSeparator9, Me.BindingNavigatorDeleteItem, Me.ToolStripSeparator8, Me.TSPrintBtn, Me.ToolStripSeparator6, Me.tsBtnConnect, Me.ToolStripSeparator11, Me.TSbtnDaily, Me.TSbtnWeekly, Me.TSbtnMonthly, Me.ToolStripSeparator1, Me.TSsplitDraw, Me.ToolStripSeparator3, Me.TSbtnLineColor, Me.TSsplitThin, Me.ToolStripSeparator5, Me.TSChartSettings, Me.ToolStripSeparator7, Me.ToolStripSplitButton1, Me.TSClrLastLine, Me.CLRSeparator, Me.TSClearAllLines, Me.CASeparator, Me.TSClearTrend1, Me.Trend1Separator, Me.TSClearTrend2, Me.Trend2Separator, Me.TSBtnClearClusters, Me.TSClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(772, 25)
        Me.ToolStrip1.TabIndex = 29
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSBtnImport
        '
        Me.TSBtnImport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBtnImport.Image = CType(resources.GetObject("TSBtnImport.Image"), System.Drawing.Image)
        Me.TSBtnImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtnImport.Name = "TSBtnImport"
        Me.TSBtnImport.Size = New System.Drawing.Size(23, 22)
        Me.TSBtnImport.Text = "New"
        Me.TSBtnImport.ToolTipText = "Import csv File"
        '
        'TSBtnRefresh
        '
        Me.TSBtnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBtnRefresh.Image = CType(resources.GetObject("TSBtnRefresh.Image"), System.Drawing.Image)
        Me.TSBtnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtnRefresh.Name = "TSBtnRefresh"
        Me.TSBtnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.TSBtnRefresh.Text = "New"
        Me.TSBtnRefresh.ToolTipText = "Refresh with the Latest Prices"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSbtnDownload
        '
        Me.TSbtnDownload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSbtnDownload.Image = CType(resources.GetObject("TSbtnDownload.Image"), System.Drawing.Image)
        Me.TSbtnDownload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnDownload.Name = "TSbtnDownload"
        Me.TSbtnDownload.Size = New System.Drawing.Size(23, 22)
        Me.TSbtnDownload.Text = "New"
        Me.TSbtnDownload.ToolTipText = "Download a Ticker"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TScboTickers
        '
        Me.TScboTickers.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TScboTickers.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.TScboTickers.AutoToolTip = True
        Me.TScboTickers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TScboTickers.DropDownWidth = 231
        Me.TScboTickers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TScboTickers.Name = "TScboTickers"
        Me.TScboTickers.Size = New System.Drawing.Size(121, 25)
        Me.TScboTickers.Tag = "User"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'TSbtnDrawChart
        '
        Me.TSbtnDrawChart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSbtnDrawChart.Image = CType(resources.GetObject("TSbtnDrawChart.Image"), System.Drawing.Image)
        Me.TSbtnDrawChart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnDrawChart.Name = "TSbtnDrawChart"
        Me.TSbtnDrawChart.Size = New System.Drawing.Size(23, 22)
        Me.TSbtnDrawChart.Text = "Draw Chart"
        Me.TSbtnDrawChart.ToolTipText = "Draw Current Chart"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Delete"
        Me.BindingNavigatorDeleteItem.ToolTipText = "Delete this Ticker"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'TSPrintBtn
        '
        Me.TSPrintBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSPrintBtn.Image = CType(resources.GetObject("TSPrintBtn.Image"), System.Drawing.Image)
        Me.TSPrintBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSPrintBtn.Name = "TSPrintBtn"
        Me.TSPrintBtn.Size = New System.Drawing.Size(23, 22)
        Me.TSPrintBtn.ToolTipText = "Print this Chart"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'tsBtnConnect
        '
        Me.tsBtnConnect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsBtnConnect.Image = My.Resources.Resources.disconnected
        Me.tsBtnConnect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBtnConnect.Name = "tsBtnConnect"
        Me.tsBtnConnect.Size = New System.Drawing.Size(23, 22)
        Me.tsBtnConnect.ToolTipText = "Connect to Fibonacci Market Timer"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'TSbtnDaily
        '
        Me.TSbtnDaily.BackColor = System.Drawing.Color.White
        Me.TSbtnDaily.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSbtnDaily.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSbtnDaily.ForeColor = System.Drawing.Color.MediumAquamarine
        Me.TSbtnDaily.Image = CType(resources.GetObject("TSbtnDaily.Image"), System.Drawing.Image)
        Me.TSbtnDaily.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnDaily.Name = "TSbtnDaily"
        Me.TSbtnDaily.Size = New System.Drawing.Size(23, 22)
        Me.TSbtnDaily.Text = "D"
        Me.TSbtnDaily.ToolTipText = "Daily"
        '
        'TSbtnWeekly
        '
        Me.TSbtnWeekly.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSbtnWeekly.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSbtnWeekly.ForeColor = System.Drawing.Color.Navy
        Me.TSbtnWeekly.Image = CType(resources.GetObject("TSbtnWeekly.Image"), System.Drawing.Image)
        Me.TSbtnWeekly.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnWeekly.Name = "TSbtnWeekly"
        Me.TSbtnWeekly.Size = New System.Drawing.Size(23, 22)
        Me.TSbtnWeekly.Text = "W"
        Me.TSbtnWeekly.ToolTipText = "Weekly"
        '
        'TSbtnMonthly
        '
        Me.TSbtnMonthly.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSbtnMonthly.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSbtnMonthly.ForeColor = System.Drawing.Color.Navy
        Me.TSbtnMonthly.Image = CType(resources.GetObject("TSbtnMonthly.Image"), System.Drawing.Image)
        Me.TSbtnMonthly.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnMonthly.Name = "TSbtnMonthly"
        Me.TSbtnMonthly.Size = New System.Drawing.Size(23, 22)
        Me.TSbtnMonthly.Text = "M"
        Me.TSbtnMonthly.ToolTipText = "Monthly"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSsplitDraw
        '
        Me.TSsplitDraw.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSsplitDraw.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DrawNothing, Me.DrawLineTS, Me.DrawTrend1TS, Me.DrawTrend2TS})
        Me.TSsplitDraw.Image = CType(resources.GetObject("TSsplitDraw.Image"), System.Drawing.Image)
        Me.TSsplitDraw.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSsplitDraw.Name = "TSsplitDraw"
        Me.TSsplitDraw.Size = New System.Drawing.Size(42, 22)
        Me.TSsplitDraw.Text = "Add"
        Me.TSsplitDraw.ToolTipText = "Drawing Tools"
        '
        'DrawNothing
        '
        Me.DrawNothing.CheckOnClick = True
        Me.DrawNothing.Name = "DrawNothing"
        Me.DrawNothing.Size = New System.Drawing.Size(141, 22)
        Me.DrawNothing.Tag = "0"
        Me.DrawNothing.Text = "Nothing"
        '
        'DrawLineTS
        '
        Me.DrawLineTS.CheckOnClick = True
        Me.DrawLineTS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DrawAnyLine, Me.DrawVertLine, Me.DrawHorizLine})
        Me.DrawLineTS.Name = "DrawLineTS"
        Me.DrawLineTS.Size = New System.Drawing.Size(141, 22)
        Me.DrawLineTS.Tag = "1"
        Me.DrawLineTS.Text = "Simple Line"
        '
        'DrawAnyLine
        '
        Me.DrawAnyLine.Name = "DrawAnyLine"
        Me.DrawAnyLine.Size = New System.Drawing.Size(149, 22)
        Me.DrawAnyLine.Tag = "0"
        Me.DrawAnyLine.Text = "Any Direction"
        '
        'DrawVertLine
        '
        Me.DrawVertLine.Name = "DrawVertLine"
        Me.DrawVertLine.Size = New System.Drawing.Size(149, 22)
        Me.DrawVertLine.Tag = "1"
        Me.DrawVertLine.Text = "Veritcal"
        '
        'DrawHorizLine
        '
        Me.DrawHorizLine.Name = "DrawHorizLine"
        Me.DrawHorizLine.Size = New System.Drawing.Size(149, 22)
        Me.DrawHorizLine.Tag = "2"
        Me.DrawHorizLine.Text = "Horizontal"
        '
        'DrawTrend1TS
        '
        Me.DrawTrend1TS.CheckOnClick = True
        Me.DrawTrend1TS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSRetrace1, Me.TSRetraceWithArcs, Me.TSRetraceFans, Me.TSRetraceFansWithArcs, Me.TSProject1})
        Me.DrawTrend1TS.Name = "DrawTrend1TS"
        Me.DrawTrend1TS.Size = New System.Drawing.Size(141, 22)
        Me.DrawTrend1TS.Tag = "2"
        Me.DrawTrend1TS.Text = "Trend Line1"
        '
        'TSRetrace1
        '
        Me.TSRetrace1.CheckOnClick = True
        Me.TSRetrace1.Name = "TSRetrace1"
        Me.TSRetrace1.Size = New System.Drawing.Size(238, 22)
        Me.TSRetrace1.Text = "Retracement Lines"
        '
        'TSRetraceWithArcs
        '
        Me.TSRetraceWithArcs.CheckOnClick = True
        Me.TSRetraceWithArcs.Name = "TSRetraceWithArcs"
        Me.TSRetraceWithArcs.Size = New System.Drawing.Size(238, 22)
        Me.TSRetraceWithArcs.Text = "Retracement Lines with Fib Arcs"
        '
        'TSRetraceFans
        '
        Me.TSRetraceFans.CheckOnClick = True
        Me.TSRetraceFans.Name = "TSRetraceFans"
        Me.TSRetraceFans.Size = New System.Drawing.Size(238, 22)
        Me.TSRetraceFans.Text = "Retracement Fans"
        '
        'TSRetraceFansWithArcs
        '
        Me.TSRetraceFansWithArcs.CheckOnClick = True
        Me.TSRetraceFansWithArcs.Name = "TSRetraceFansWithArcs"
        Me.TSRetraceFansWithArcs.Size = New System.Drawing.Size(238, 22)
        Me.TSRetraceFansWithArcs.Text = "Retracement Fans with Fib Arcs"
        '
        'TSProject1
        '
        Me.TSProject1.CheckOnClick = True
        Me.TSProject1.Name = "TSProject1"
        Me.TSProject1.Size = New System.Drawing.Size(238, 22)
        Me.TSProject1.Text = "Projections"
        '
        'DrawTrend2TS
        '
        Me.DrawTrend2TS.CheckOnClick = True
        Me.DrawTrend2TS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSRetrace2, Me.TSProject2})
        Me.DrawTrend2TS.Name = "DrawTrend2TS"
        Me.DrawTrend2TS.Size = New System.Drawing.Size(141, 22)
        Me.DrawTrend2TS.Tag = "3"
        Me.DrawTrend2TS.Text = "Trend Line2"
        '
        'TSRetrace2
        '
        Me.TSRetrace2.CheckOnClick = True
        Me.TSRetrace2.Name = "TSRetrace2"
        Me.TSRetrace2.Size = New System.Drawing.Size(152, 22)
        Me.TSRetrace2.Text = "Retracements"
        '
        'TSProject2
        '
        Me.TSProject2.CheckOnClick = True
        Me.TSProject2.Name = "TSProject2"
        Me.TSProject2.Size = New System.Drawing.Size(152, 22)
        Me.TSProject2.Text = "Projections"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSbtnLineColor
        '
        Me.TSbtnLineColor.BackColor = System.Drawing.Color.CornflowerBlue
        Me.TSbtnLineColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSbtnLineColor.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSbtnLineColor.ForeColor = System.Drawing.Color.White
        Me.TSbtnLineColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnLineColor.Name = "TSbtnLineColor"
        Me.TSbtnLineColor.Size = New System.Drawing.Size(40, 22)
        Me.TSbtnLineColor.Text = "Color"
        Me.TSbtnLineColor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSbtnLineColor.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.TSbtnLineColor.ToolTipText = "Line Color"
        '
        'TSsplitThin
        '
        Me.TSsplitThin.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSsplitThin.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ThinToolStripMenuItem, Me.ThickToolStripMenuItem})
        Me.TSsplitThin.Image = CType(resources.GetObject("TSsplitThin.Image"), System.Drawing.Image)
        Me.TSsplitThin.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSsplitThin.Name = "TSsplitThin"
        Me.TSsplitThin.Size = New System.Drawing.Size(43, 22)
        Me.TSsplitThin.Text = "Thin"
        Me.TSsplitThin.ToolTipText = "Line Thickness"
        '
        'ThinToolStripMenuItem
        '
        Me.ThinToolStripMenuItem.Name = "ThinToolStripMenuItem"
        Me.ThinToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.ThinToolStripMenuItem.Text = "Thin"
        '
        'ThickToolStripMenuItem
        '
        Me.ThickToolStripMenuItem.Name = "ThickToolStripMenuItem"
        Me.ThickToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.ThickToolStripMenuItem.Text = "Thick"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSChartSettings
        '
        Me.TSChartSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSChartSettings.Image = CType(resources.GetObject("TSChartSettings.Image"), System.Drawing.Image)
        Me.TSChartSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSChartSettings.Name = "TSChartSettings"
        Me.TSChartSettings.Size = New System.Drawing.Size(50, 22)
        Me.TSChartSettings.Text = "Settings"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FeedbackAndQuestionsToolStripMenuItem, Me.SelectUserNameTSM, Me.UpgradeToolStripMenuItem, Me.HomePageToolStripMenuItem, Me.AboutToolStripMenuItem, Me.RightClickChartSurfaceForMoreCommandsToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton1.Text = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.ToolTipText = "Help"
        '
        'FeedbackAndQuestionsToolStripMenuItem
        '
        Me.FeedbackAndQuestionsToolStripMenuItem.Name = "FeedbackAndQuestionsToolStripMenuItem"
        Me.FeedbackAndQuestionsToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.FeedbackAndQuestionsToolStripMenuItem.Text = "Feedback and Questions"
        '
        'UpgradeToolStripMenuItem
        '
        Me.UpgradeToolStripMenuItem.Name = "UpgradeToolStripMenuItem"
        Me.UpgradeToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.UpgradeToolStripMenuItem.Text = "Upgrade"
        Me.UpgradeToolStripMenuItem.Visible = False
        '
        'HomePageToolStripMenuItem
        '
        Me.HomePageToolStripMenuItem.Name = "HomePageToolStripMenuItem"
        Me.HomePageToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.HomePageToolStripMenuItem.Text = "Home Page"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'RightClickChartSurfaceForMoreCommandsToolStripMenuItem
        '
        Me.RightClickChartSurfaceForMoreCommandsToolStripMenuItem.Name = "RightClickChartSurfaceForMoreCommandsToolStripMenuItem"
        Me.RightClickChartSurfaceForMoreCommandsToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.RightClickChartSurfaceForMoreCommandsToolStripMenuItem.Text = "F1 for more Commands"
        '
        'TSClrLastLine
        '
        Me.TSClrLastLine.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSClrLastLine.Image = CType(resources.GetObject("TSClrLastLine.Image"), System.Drawing.Image)
        Me.TSClrLastLine.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSClrLastLine.Name = "TSClrLastLine"
        Me.TSClrLastLine.Size = New System.Drawing.Size(30, 22)
        Me.TSClrLastLine.Text = "CLR"
        Me.TSClrLastLine.ToolTipText = "Clear Last Line"
        Me.TSClrLastLine.Visible = False
        '
        'CLRSeparator
        '
        Me.CLRSeparator.Name = "CLRSeparator"
        Me.CLRSeparator.Size = New System.Drawing.Size(6, 25)
        Me.CLRSeparator.Visible = False
        '
        'TSClearAllLines
        '
        Me.TSClearAllLines.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSClearAllLines.Image = CType(resources.GetObject("TSClearAllLines.Image"), System.Drawing.Image)
        Me.TSClearAllLines.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSClearAllLines.Name = "TSClearAllLines"
        Me.TSClearAllLines.Size = New System.Drawing.Size(25, 22)
        Me.TSClearAllLines.Text = "CA"
        Me.TSClearAllLines.ToolTipText = "Clear all Lines"
        Me.TSClearAllLines.Visible = False
        '
        'CASeparator
        '
        Me.CASeparator.Name = "CASeparator"
        Me.CASeparator.Size = New System.Drawing.Size(6, 25)
        Me.CASeparator.Visible = False
        '
        'TSClearTrend1
        '
        Me.TSClearTrend1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSClearTrend1.Image = CType(resources.GetObject("TSClearTrend1.Image"), System.Drawing.Image)
        Me.TSClearTrend1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSClearTrend1.Name = "TSClearTrend1"
        Me.TSClearTrend1.Size = New System.Drawing.Size(45, 22)
        Me.TSClearTrend1.Text = "CLR T1"
        Me.TSClearTrend1.ToolTipText = "CLR Trend1"
        Me.TSClearTrend1.Visible = False
        '
        'Trend1Separator
        '
        Me.Trend1Separator.Name = "Trend1Separator"
        Me.Trend1Separator.Size = New System.Drawing.Size(6, 25)
        Me.Trend1Separator.Visible = False
        '
        'TSClearTrend2
        '
        Me.TSClearTrend2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSClearTrend2.Image = CType(resources.GetObject("TSClearTrend2.Image"), System.Drawing.Image)
        Me.TSClearTrend2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSClearTrend2.Name = "TSClearTrend2"
        Me.TSClearTrend2.Size = New System.Drawing.Size(45, 17)
        Me.TSClearTrend2.Text = "CLR T2"
        Me.TSClearTrend2.ToolTipText = "CLR Trend2"
        Me.TSClearTrend2.Visible = False
        '
        'Trend2Separator
        '
        Me.Trend2Separator.Name = "Trend2Separator"
        Me.Trend2Separator.Size = New System.Drawing.Size(6, 25)
        Me.Trend2Separator.Visible = False
        '
        'TSBtnClearClusters
        '
        Me.TSBtnClearClusters.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSBtnClearClusters.Image = CType(resources.GetObject("TSBtnClearClusters.Image"), System.Drawing.Image)
        Me.TSBtnClearClusters.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtnClearClusters.Name = "TSBtnClearClusters"
        Me.TSBtnClearClusters.Size = New System.Drawing.Size(25, 17)
        Me.TSBtnClearClusters.Text = "CC"
        Me.TSBtnClearClusters.ToolTipText = "Clear Clusters"
        Me.TSBtnClearClusters.Visible = False
        '
        'TSClose
        '
        Me.TSClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSClose.Image = CType(resources.GetObject("TSClose.Image"), System.Drawing.Image)
        Me.TSClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSClose.Name = "TSClose"
        Me.TSClose.Size = New System.Drawing.Size(37, 17)
        Me.TSClose.Text = "Close"
        Me.TSClose.ToolTipText = "Close"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.GhostWhite
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.STprogressbar, Me.STFib1236, Me.STFib1382, Me.STFib150, Me.STFib1618, Me.STFib1786, Me.STFib2236, Me.STFib2382, Me.STFib250, Me.STFib2618, Me.STFib2786, Me.STdate, Me.STPrice})
        Me.StatusStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 431)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(772, 22)
        Me.StatusStrip1.TabIndex = 30
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'STprogressbar
        '
        Me.STprogressbar.Name = "STprogressbar"
        Me.STprogressbar.Size = New System.Drawing.Size(100, 16)
        Me.STprogressbar.Step = 1
        Me.STprogressbar.Visible = False
        '
        'STFib1236
        '
        Me.STFib1236.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.STFib1236.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.STFib1236.Name = "STFib1236"
        Me.STFib1236.Size = New System.Drawing.Size(55, 17)
        Me.STFib1236.Text = "Fib1236"
        Me.STFib1236.Visible = False
        '
        'STFib1382
        '
        Me.STFib1382.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.STFib1382.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.STFib1382.Name = "STFib1382"
        Me.STFib1382.Size = New System.Drawing.Size(55, 17)
        Me.STFib1382.Text = "Fib1382"
        Me.STFib1382.Visible = False
        '
        'STFib150
        '
        Me.STFib150.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.STFib150.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.STFib150.Name = "STFib150"
        Me.STFib150.Size = New System.Drawing.Size(48, 17)
        Me.STFib150.Text = "Fib150"
        Me.STFib150.Visible = False
        '
        'STFib1618
        '
        Me.STFib1618.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.STFib1618.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.STFib1618.Name = "STFib1618"
        Me.STFib1618.Size = New System.Drawing.Size(55, 17)
        Me.STFib1618.Text = "Fib1618"
        Me.STFib1618.Visible = False
        '
        'STFib1786
        '
        Me.STFib1786.BackColor = System.Drawing.Color.White
        Me.STFib1786.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.STFib1786.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.STFib1786.Name = "STFib1786"
        Me.STFib1786.Size = New System.Drawing.Size(55, 17)
        Me.STFib1786.Text = "Fib1786"
        Me.STFib1786.Visible = False
        '
        'STFib2236
        '
        Me.STFib2236.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.STFib2236.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.STFib2236.Name = "STFib2236"
        Me.STFib2236.Size = New System.Drawing.Size(55, 17)
        Me.STFib2236.Text = "Fib2236"
        Me.STFib2236.Visible = False
        '
        'STFib2382
        '
        Me.STFib2382.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.STFib2382.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.STFib2382.Name = "STFib2382"
        Me.STFib2382.Size = New System.Drawing.Size(55, 17)
        Me.STFib2382.Text = "Fib2382"
        Me.STFib2382.Visible = False
        '
        'STFib250
        '
        Me.STFib250.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.STFib250.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.STFib250.Name = "STFib250"
        Me.STFib250.Size = New System.Drawing.Size(48, 17)
        Me.STFib250.Text = "Fib250"
        Me.STFib250.Visible = False
        '
        'STFib2618
        '
        Me.STFib2618.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.STFib2618.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.STFib2618.Name = "STFib2618"
        Me.STFib2618.Size = New System.Drawing.Size(55, 17)
        Me.STFib2618.Text = "Fib2618"
        Me.STFib2618.Visible = False
        '
        'STFib2786
        '
        Me.STFib2786.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.STFib2786.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.STFib2786.Name = "STFib2786"
        Me.STFib2786.Size = New System.Drawing.Size(55, 17)
        Me.STFib2786.Text = "Fib2786"
        Me.STFib2786.Visible = False
        '
        'STdate
        '
        Me.STdate.BackColor = System.Drawing.Color.Transparent
        Me.STdate.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.STdate.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.STdate.Name = "STdate"
        Me.STdate.Size = New System.Drawing.Size(4, 17)
        Me.STdate.ToolTipText = "Date"
        Me.STdate.Visible = False
        '
        'STPrice
        '
        Me.STPrice.BackColor = System.Drawing.Color.Transparent
        Me.STPrice.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.STPrice.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.STPrice.Name = "STPrice"
        Me.STPrice.Size = New System.Drawing.Size(4, 17)
        Me.STPrice.ToolTipText = "Price"
        Me.STPrice.Visible = False
        '
        'Surface
        '
        Me.Surface.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.Surface.AutoScaleAutoGeneratedAxes = True
        Me.Surface.AutoScaleTitle = False
        Me.Surface.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Surface.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Surface.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Surface.DateTimeToolTip = True
        Me.Surface.Font = New System.Drawing.Font("Eurostile", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Surface.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Surface.Legend = Nothing
        Me.Surface.LegendZOrder = -1
        Me.Surface.Location = New System.Drawing.Point(3, 30)
        Me.Surface.Name = "Surface"
        Me.Surface.RightMenu = Nothing
        Me.Surface.ShowCoordinates = False
        Me.Surface.Size = New System.Drawing.Size(783, 398)
        Me.Surface.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        Me.Surface.TabIndex = 5
        Me.Surface.Text = "PlotSurface2D1"
        Me.Surface.Title = ""
        Me.Surface.TitleFont = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Surface.XAxis1 = Nothing
        Me.Surface.XAxis2 = Nothing
        Me.Surface.YAxis1 = Nothing
        Me.Surface.YAxis2 = Nothing
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AutoGenerateATrendLineToolStripMenuItem, Me.TweakTrend1ToolStripMenuItem, Me.TweakTrend2ToolStripMenuItem, Me.ToggleMouseCoordinatesToolStripMenuItem, Me.SaveCurrentChartToolStripMenuItem, Me.LoadASavedChartToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(232, 136)
        '
        'AutoGenerateATrendLineToolStripMenuItem
        '
        Me.AutoGenerateATrendLineToolStripMenuItem.Name = "AutoGenerateATrendLineToolStripMenuItem"
        Me.AutoGenerateATrendLineToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.AutoGenerateATrendLineToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.AutoGenerateATrendLineToolStripMenuItem.Text = "Auto Generate Trend1"
        '
        'TweakTrend1ToolStripMenuItem
        '
        Me.TweakTrend1ToolStripMenuItem.Enabled = False
        Me.TweakTrend1ToolStripMenuItem.Name = "TweakTrend1ToolStripMenuItem"
        Me.TweakTrend1ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.TweakTrend1ToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.TweakTrend1ToolStripMenuItem.Text = "Tweak Trend1"
        '
        'TweakTrend2ToolStripMenuItem
        '
        Me.TweakTrend2ToolStripMenuItem.Enabled = False
        Me.TweakTrend2ToolStripMenuItem.Name = "TweakTrend2ToolStripMenuItem"
        Me.TweakTrend2ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.TweakTrend2ToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.TweakTrend2ToolStripMenuItem.Text = "Tweak Trend2"
        '
        'ToggleMouseCoordinatesToolStripMenuItem
        '
        Me.ToggleMouseCoordinatesToolStripMenuItem.Name = "ToggleMouseCoordinatesToolStripMenuItem"
        Me.ToggleMouseCoordinatesToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.ToggleMouseCoordinatesToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.ToggleMouseCoordinatesToolStripMenuItem.Text = "Toggle Mouse Coordinates"
        '
        'SaveCurrentChartToolStripMenuItem
        '
        Me.SaveCurrentChartToolStripMenuItem.Name = "SaveCurrentChartToolStripMenuItem"
        Me.SaveCurrentChartToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.SaveCurrentChartToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.SaveCurrentChartToolStripMenuItem.Text = "Save this Chart to File"
        '
        'LoadASavedChartToolStripMenuItem
        '
        Me.LoadASavedChartToolStripMenuItem.Name = "LoadASavedChartToolStripMenuItem"
        Me.LoadASavedChartToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.LoadASavedChartToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.LoadASavedChartToolStripMenuItem.Text = "Load a Saved Chart"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TickersBindingSource
        '
        Me.TickersBindingSource.DataMember = "Tickers"
        Me.TickersBindingSource.DataSource = Me.SystemFXDataSet
        '
        'SystemFXDataSet
        '
        Me.SystemFXDataSet.DataSetName = "SystemFXDataSet"
        Me.SystemFXDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SFXDataSet
        '
        Me.SFXDataSet.DataSetName = "SFXDataSet"
        Me.SFXDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SettingsBindingSource
        '
        Me.SettingsBindingSource.DataMember = "Settings"
        Me.SettingsBindingSource.DataSource = Me.SystemFXDataSet
        '
        'HistoryBindingSource
        '
        Me.HistoryBindingSource.DataMember = "History"
        Me.HistoryBindingSource.DataSource = Me.SystemFXDataSet
        '
        'SysSetupBindingSource
        '
        Me.SysSetupBindingSource.DataMember = "SysSetup"
        Me.SysSetupBindingSource.DataSource = Me.SystemFXDataSet
        '
        'FXHistoryBindingSource
        '
        Me.FXHistoryBindingSource.DataMember = "FXHistory"
        Me.FXHistoryBindingSource.DataSource = Me.SystemFXDataSet
        '
        'DrawingSettingsBindingSource
        '
        Me.DrawingSettingsBindingSource.DataMember = "DrawingSettings"
        Me.DrawingSettingsBindingSource.DataSource = Me.SystemFXDataSet
        '
        'SettingsTableAdapter
        '
        Me.SettingsTableAdapter.ClearBeforeFill = True
        '
        'FXHistoryTableAdapter
        '
        Me.FXHistoryTableAdapter.ClearBeforeFill = True
        '
        'TickersTableAdapter
        '
        Me.TickersTableAdapter.ClearBeforeFill = True
        '
        'HistoryTableAdapter
        '
        Me.HistoryTableAdapter.ClearBeforeFill = True
        '
        'SysSetupTableAdapter
        '
        Me.SysSetupTableAdapter.ClearBeforeFill = True
        '
        'DrawingSettingsTableAdapter
        '
        Me.DrawingSettingsTableAdapter.ClearBeforeFill = True
        '
        'SavedSettingsBindingSource
        '
        Me.SavedSettingsBindingSource.DataMember = "SavedSettings"
        Me.SavedSettingsBindingSource.DataSource = Me.SystemFXDataSet
        '
        'SavedSettingsTableAdapter
        '
        Me.SavedSettingsTableAdapter.ClearBeforeFill = True
        '
        'SelectUserNameTSM
        '
        Me.SelectUserNameTSM.Name = "SelectUserNameTSM"
        Me.SelectUserNameTSM.Size = New System.Drawing.Size(203, 22)
        Me.SelectUserNameTSM.Text = "User Name"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(792, 453)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Surface)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TickersBindingSource, "Desc", True))
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Main"
        Me.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.TickersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SystemFXDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SFXDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SettingsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistoryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SysSetupBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FXHistoryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DrawingSettingsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SavedSettingsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SelectUserNameTSM As System.Windows.Forms.ToolStripMenuItem
End Class
