Partial Class frmChart
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuScaleNoSaturday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScaleNoSunday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScaleNoHoliday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tscChart As System.Windows.Forms.ToolStripContainer
    Friend WithEvents spcChart As SplitContainer
    Private WithEvents pbxChart As PictureBox
    Friend WithEvents spcCalendar As SplitContainer
    Private WithEvents pbxCalendar As PictureBox
    Friend WithEvents tsChartView As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNoSaturday As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNoSunday As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNoHoliday As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbNoWorkVertHatch As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDrawDayLines As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDrawWeekLines As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDrawMonthLines As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDrawQuarterLines As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDrawYearLines As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsTaskPropertiesMove As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbLock As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsChartScale As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbDayScale As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbMonthScale As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbQuarterScale As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbYearScale As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbWeekScale As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbMaintainPredIntegrity As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbMaintainSuccIntegrity As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOnTaskMoveKeepDuration As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAllowStartedTaskMove As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsTaskSnap As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSnapsWorkdays As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSnaps As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsbSnapsYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbSnapsQuarter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbSnapsMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbSnapsWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbSnapsDay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbSnapsHour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbSnapsMinute As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbSnapsSecond As System.Windows.Forms.ToolStripMenuItem
End Class
