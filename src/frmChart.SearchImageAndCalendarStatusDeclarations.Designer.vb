Partial Class frmChart
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated Methods "

    Friend WithEvents cmuTaskSelectAllInClass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplaySummaryBar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbBandDisplayNumbers As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbBandDisplayNames As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbBandHideComplete As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuViewChartBandHideCompleted As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbDrawMarkerLineAnchorLines As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmuTaskSplit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEditResetUserPreferencesToDefault As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditProjectSettingsTable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartInsertImageFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmuImage As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmuImageProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuImageDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSearchActivities As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSearchActivitiesByName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSearchActivitiesByCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSearchActivitiesByClass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSearchBandsByName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSearchResourcesByName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskSearchCodes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditActivitySearchCodes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbTaskDisplaySearchCodes As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTaskHiddenWorkDays As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuEditCalendars As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuTaskChangeBand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ssCalendarSelected As System.Windows.Forms.StatusStrip
    Friend WithEvents lblCalendar As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssCalID As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel37 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel46 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssCalName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblCalStart As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssCalStart As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel40 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel41 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssCalFinish As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel43 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssCalSpanDays As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel48 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssCalWorkDays As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel45 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuViewChartActivityHiddenWorkDays As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbDisplayTotalFloat As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuViewChartActivityTotalFloat As System.Windows.Forms.ToolStripMenuItem

#End Region

End Class
