Partial Class frmChart
  Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
  Friend WithEvents msMain As System.Windows.Forms.MenuStrip
  Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuSaveProject As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuSaveProjectAs As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents mnuCloseProject As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ChartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartDisplay As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartDisplayNoWorkVerticalHatch As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartDisplayDayLines As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartDisplayWeekLines As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartDisplayMonthLines As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartDisplayQuarterLines As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartDisplayYearLines As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents mnuChartRowBackgroundStripes As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartDisplayBandSummaryTasks As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents mnuChartMaintainIntegrityPredecessors As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartMaintainIntegritySuccessors As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuAllowStartedTaskMove As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartDisplayOnTaskMoveMaintainWorkDuration As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartDefault As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartSnaps As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartSnapsWorkDays As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartSnapsCalendar As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartSnapsCalendarYear As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartSnapsCalendarQuarter As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartSnapsCalendarMonth As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartSnapsCalendarWeek As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartSnapsCalendarDay As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartSnapsCalendarHour As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartSnapsCalendarMinute As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartSnapsCalendarSecond As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartLink As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartLinkType As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartLinkTypeFF As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartLinkTypeFS As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartLinkTypeSF As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartLinkTypeSS As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuChartTask As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ScaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuScaleDay As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuScaleWeek As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuScaleMonth As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuScaleQuarter As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuScaleYear As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
#End Region 
End Class
