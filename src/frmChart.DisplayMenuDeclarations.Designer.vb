Partial Class frmChart
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmuTaskPropertiesMilestone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskPropertiesActivityName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayActivityNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayHighlightNoPreds As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayHighlightNoSuccs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayModifiedTasks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator51 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator52 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuTaskDisplayShadowTasks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsResources As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewTableResourcesAssigned As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewReportResourceAssignments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandDisplayNumber As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandDisplayName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandDisplayWbsID As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandDisplayBandNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator54 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuBandDisplaySummaryBar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandDisplayLineToParent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandDisplayHideCompleted As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator53 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuBandDisplayNameOnRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandDisplayBandRowBackground As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandPropertiesBand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandPropertiesName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartDisplayBandSummaryBars As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartDisplayBackgroundStripes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartDisplayBandNamesOnRows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartDisplayRowNumbers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartDisplayBandSummaryBackground As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuMarkerLinesAnchorLines As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartDisplayChartNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartDisplayAllNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartDisplayBandNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartDisplayTaskNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator56 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator55 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuBandInsertRows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewTableAccountingByDate As System.Windows.Forms.ToolStripMenuItem
End Class
