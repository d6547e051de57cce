Partial Class Main
    Inherits System.Windows.Forms.Form


    Friend WithEvents Surface As NPlot.Windows.PlotSurface2D
    Friend WithEvents TSClearTrend2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSClearTrend1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Trend1Separator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Trend2Separator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents FeedbackAndQuestionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpgradeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomePageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents SysSetupBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents TSPrintBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents TickersBindingSource As System.Windows.Forms.BindingSource
    Public WithEvents HistoryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TSBtnImport As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FXHistoryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TSRetraceFans As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSRetraceFansWithArcs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSBtnClearClusters As System.Windows.Forms.ToolStripButton
    Friend WithEvents DrawNothing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrawAnyLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrawVertLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrawHorizLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsBtnConnect As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToggleMouseCoordinatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoGenerateATrendLineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TweakTrend1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents RightClickChartSurfaceForMoreCommandsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TweakTrend2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveCurrentChartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadASavedChartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrawingSettingsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SystemFXDataSet As SystemFibonacciFX.SystemFXDataSet
    Friend WithEvents SettingsTableAdapter As SystemFibonacciFX.SystemFXDataSetTableAdapters.SettingsTableAdapter
    Friend WithEvents FXHistoryTableAdapter As SystemFibonacciFX.SystemFXDataSetTableAdapters.FXHistoryTableAdapter
    Friend WithEvents TickersTableAdapter As SystemFibonacciFX.SystemFXDataSetTableAdapters.TickersTableAdapter
    Friend WithEvents HistoryTableAdapter As SystemFibonacciFX.SystemFXDataSetTableAdapters.HistoryTableAdapter
    Friend WithEvents SysSetupTableAdapter As SystemFibonacciFX.SystemFXDataSetTableAdapters.SysSetupTableAdapter
    Friend WithEvents DrawingSettingsTableAdapter As SystemFibonacciFX.SystemFXDataSetTableAdapters.DrawingSettingsTableAdapter
    Friend WithEvents SavedSettingsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SavedSettingsTableAdapter As SystemFibonacciFX.SystemFXDataSetTableAdapters.SavedSettingsTableAdapter
End Class
