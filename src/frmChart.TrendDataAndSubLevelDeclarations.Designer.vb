Partial Class frmChart
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsbBandDisplayMaxSubLevel2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandDisplayMaxBandSubLevel As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cmuBandEditWBS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartDisplayMaxBandSubLevel As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cmuTaskMaintainTrendData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrendDataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuEditProjectTrendDataSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProjectTrendDataClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandMaintainTrendData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewReportTrendData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewReportTrendDataGraph As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewChartActivityTrendEnabled As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandDisplayHideBand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandDisplayHideBandAndSubBands As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartDisplayHiddenBands As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartDisplayBandHiddenBoundaries As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartDisplayTrendEnabled As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator57 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuProjectTrendDataDisableAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileImportExcelResources As ToolStripMenuItem
    Friend WithEvents mnuFileExportExcelXlsFormResources As ToolStripMenuItem
    Friend WithEvents mnuFileExportExcelXlsxFormResources As ToolStripMenuItem
    Friend WithEvents mnuSearchCombined As ToolStripMenuItem
    Friend WithEvents mnuFileExportP6v7XML As ToolStripMenuItem
    Friend WithEvents tsbDisplayLinksFSLimit As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsiDisplayLinksFSLimitNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayLinksFSLimit002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayLinksFSLimit003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayLinksFSLimit004 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayLinksFSLimit005 As System.Windows.Forms.ToolStripMenuItem
End Class
