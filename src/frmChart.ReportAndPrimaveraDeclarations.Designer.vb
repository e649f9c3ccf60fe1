Partial Class frmChart
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuViewReportAccountingByBandActivity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewReportAccountingByWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewReportAccountingByMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewReportAccountingByQuarter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewReportAccountingByYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel54 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel56 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslMouseAtDayOfWeek As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel55 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel53 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslMouseAtWeek As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PrimaveraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileImportPrimaveraP3Excel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewTableCalendars As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewReportCalendar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuCalendarComboDefaultDisplay As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents mnuViewReportCalendarDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewReportCalendarAssignments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteCalendarsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountingGraphToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewReportAccountingByQuarterGraph As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportMSP2007XML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportP6v2XML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayResourceNames As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayAccountingCosts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayAccountingPlannedValue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayAccountingEarnedValue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayAccountingActualCost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayResourceNamesRight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuTaskDisplayResourceNamesUnder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewReportAccountingCumByQuarterGraph As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuPrintZoneCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuPrintZonePaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuChartPastePrintZone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandDiaplayHideActivities As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandCollapseAllSubBands As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuBandExpandAllSubBands As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileImportPrimaveraP3Dbf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportP3DBF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsbBandDisplayMaxBandSubLevelAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayMaxSubLevel1 As System.Windows.Forms.ToolStripMenuItem
End Class
