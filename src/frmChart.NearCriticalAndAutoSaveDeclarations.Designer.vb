Partial Class frmChart
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsbLockRow As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTaskResetTextStartPosition As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuEditPropertyClasses As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbDisplayNearCriticalTasks As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsiDisplayNearCritical01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical08 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical09 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiDisplayNearCritical30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartDeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrAutoSave As System.Windows.Forms.Timer
    Friend WithEvents tmrAutoSaveFlashOn As System.Windows.Forms.Timer
    Friend WithEvents tmrAutoSaveFlashOff As System.Windows.Forms.Timer
    Friend WithEvents mnuChartActivityClass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChartActivityBand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChartActivityDurationType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsHideActivitiesAndEmptyRows As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbHideActivities As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbHideEmptyRows As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsiZoomScale45 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiZoomScale40 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiZoomScale30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiZoomScale20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiZoomScale15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiZoomScale10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiZoomScale5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChartActivityNameQuickEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator42 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuViewGoToActivity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSaveUserSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileResetUserSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WorkTimesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmuBandChangeToSubBand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandChangeToRootBand As System.Windows.Forms.ToolStripMenuItem
End Class
