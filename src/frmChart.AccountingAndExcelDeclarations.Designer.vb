Partial Class frmChart
    Inherits Form
#Region "Component Designer generated code"

    Friend WithEvents mnuViewAccountingCost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditAccountingCost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbTaskDisplayAccountingCost As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuEditPropertiesAccounting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sslAccountingSeparator1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslAccountingPlannedValue As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslAccountingPlannedValueNumber As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslAccountingSeparator2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslAccountingEarnedValue As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslAccountingEarnedValueNumber As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslAccountingSeparator3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslAccountingActualCost As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslAccountingActualCostNumber As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuViewTableAccountingCost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewAccountingReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBandDisplayWbsId As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuViewChartBandWbsID As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewTableBandEarnedValue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel39 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslBandResources As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuFileImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileImportExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileImportExcelActivities As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileImportExcelBands As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileImportExcelLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileImportExcelActivitiesBandLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportExcelXls As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsActivities As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ExcelFormsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsFormsActivities As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsFormsBands As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsFormsLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsFormsAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsAccountingData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmuLinkHighLightNegFreeSlack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsBands As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsActivitiesBandsLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Excel07DataxlsxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExcelFormsxlsxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsxActivities As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsxBands As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsxLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsxAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXlsxAccountingData As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
