Partial Class frmChart
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuFileExportXlsxFormsActivities As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsxFormsBands As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsxFormsLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsxFormsAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsFormActivityProgress As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmucboTaskCalendar As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cmuChartClearImpactedActivities As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandClearImpactedActivities As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskClearImpactedHighlighting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartActivityMovement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartTaskMovementLockDays As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartTaskMovementLockRows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartTaskMovementLockTasksWithProgress As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuChartTaskMovementMaintainPredIntegrity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartTaskMovementMaintainSuccIntegrity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuChartTaskMovementEnforcePredIntegrity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartTaskMovementEnforceSuccIntegrity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskMovement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskMovementLockDays As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskMovementLockRows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskMovementLockTasksWithProgress As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator35 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuTaskMovementMaintainPredIntegrity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskMovementMaintainSuccIntegrity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator49 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuTaskMovementEnforcePredIntegrity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskMovementEnforceSuccIntegrity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskMovementLockTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayNumber As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayActivityID As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayTotalFloat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayProgress As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayHideCompleted As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayShowHiddenWorkdays As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskActivityProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskPropertiesClass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskPropertiesColor As System.Windows.Forms.ToolStripMenuItem
End Class
