#Region "frmChart"

Partial Class frmChart
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuChartDisplayPrintZones As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewTable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewTableBands As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewTableTasks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ssLinkSelected As System.Windows.Forms.StatusStrip
    Friend WithEvents tslStatusLink As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslLinkID As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslLinkPred As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslLinkSucc As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel10 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslLinkLag As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel12 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel13 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslLinkFreeSlack As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssTaskSelected As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel15 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslTaskID As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel17 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslTaskStart As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel20 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslTaskFinish As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel23 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel24 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslTaskDuration As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel26 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssBandSelected As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel27 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslTaskDurationRemaining As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel30 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslBandID As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel32 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel33 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslBandStart As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel35 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel36 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslBandFinish As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslTaskDurationComplete As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTaskName As System.Windows.Forms.TextBox
    Friend WithEvents cmuTaskAddTaskNote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartSeparatorCreateNote As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuAddBandNote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandPropertiesSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuTaskSepartorNote As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsTaskView As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbTaskDisplayNumber As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTaskDisplayNames As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDisplayTaskProgress As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbMultiLineText As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsLinkView As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbDisplayLinksAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDisplayLinksInBand As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDisplayLinksExitingBand As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbHighlightTaskLinks As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
End Class
#End Region
