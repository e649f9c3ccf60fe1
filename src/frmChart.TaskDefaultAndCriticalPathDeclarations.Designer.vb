Partial Class frmChart
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsbDefaultTaskDuration As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsbDefaultTaskDurationType As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsiDefaultTaskDurationTypeCal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultTaskDurationTypeWork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbDefaultTaskDurationUnits As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsiDefaultTaskDurationUnitsSeconds As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultTaskDurationUnitsMinutes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultTaskDurationUnitsHours As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultTaskDurationUnitsDays As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultTaskDurationUnitsWeeks5d As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultTaskDurationUnitsWeeks7d As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultTaskDurationUnitsMonths30d As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultTaskDurationUnitsYears365d As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbDefaultTaskConstraintType As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsiDefaultTaskConstraintASAP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultTaskConstraintALAP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultTaskConstraintMSO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultTaskConstraintMFO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultTaskConstraintSNET As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultTaskConstraintSNLT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultTaskConstraintFNET As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultTaskConstraintFNLT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbDefaultTaskPropertyClass As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents cmuMarkerLineProjectStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuMarkerLineProjectEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuMarkerLineProjectUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator37 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslNewLink As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsbDefaultLinkType As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsiDefaultLinkFF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultLinkFS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultLinkSF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDefaultLinkSS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbrChartRowHeight As System.Windows.Forms.TrackBar
    Friend WithEvents tsCriticalPath As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbEarlyStartFwdPass As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEarlyStartAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLateStartBkwdPass As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLateStartAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDisplayCriticalTasks As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuCalendarProperties As System.Windows.Forms.ToolStripMenuItem
End Class
