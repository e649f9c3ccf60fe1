Partial Class frmChart
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChart))
        Me.cmuBandPropertiesSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.DisplayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuBandDisplayNumber = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuBandDisplayName = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuBandDisplayWbsID = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuBandDisplayBandNotes = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator54 = New System.Windows.Forms.ToolStripSeparator
        Me.cmuBandDisplaySummaryBar = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuBandDisplayLineToParent = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuBandDisplayHideBand = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuBandDisplayHideBandAndSubBands = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuBandDiaplayHideActivities = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuBandDisplayHideCompleted = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator53 = New System.Windows.Forms.ToolStripSeparator
        Me.cmuBandDisplayNameOnRow = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuBandDisplayBandRowBackground = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuBandDisplayMaxBandSubLevel = New System.Windows.Forms.ToolStripComboBox
        Me.cmuBandProperties = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuBandPropertiesBand = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuBandPropertiesName = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuBandPropertiesRestrictionsSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.cmuBandPropertiesUserRestrictions = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTask = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmuTaskRestricted = New System.Windows.Forms.ToolStripTextBox
        Me.cmuTaskLinkToPredecessor = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskLinkToSuccessor = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskSeparatorCut = New System.Windows.Forms.ToolStripSeparator
        Me.cmuTaskCompleteToDate = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskProgressReset = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskEnforceSuccessorIntegrityZeroFreeSlack = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskMaintainTrendData = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskSeparatorProgress = New System.Windows.Forms.ToolStripSeparator
        Me.cmuTaskClearImpactedHighlighting = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskSelectAllInClass = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskCut = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskSeparatorProperties = New System.Windows.Forms.ToolStripSeparator
        Me.cmuTaskAddTaskNote = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuEditModNote = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskSplit = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskChangeBand = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskSepartorNote = New System.Windows.Forms.ToolStripSeparator
        Me.cmuTaskDisplay = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDisplayNumber = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDisplayActivityID = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDisplayName = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDisplayProgress = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDisplayActivityNotes = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDisplayResourceNames = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDisplayResourceNamesRight = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDisplayResourceNamesUnder = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDisplayAccountingCosts = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDisplayAccountingPlannedValue = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDisplayAccountingEarnedValue = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDisplayAccountingActualCost = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator51 = New System.Windows.Forms.ToolStripSeparator
        Me.cmuTaskDisplayShowHiddenWorkdays = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDisplayTotalFloat = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDisplayShadowTasks = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator52 = New System.Windows.Forms.ToolStripSeparator
        Me.cmuTaskDisplayHideCompleted = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDisplayHighlightNoPreds = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDisplayHighlightNoSuccs = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskDisplayModifiedTasks = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskMovement = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskMovementLockTask = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskMovementLockDays = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskMovementLockRows = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskMovementLockTasksWithProgress = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator
        Me.cmuTaskMovementMaintainPredIntegrity = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskMovementMaintainSuccIntegrity = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator49 = New System.Windows.Forms.ToolStripSeparator
        Me.cmuTaskMovementEnforcePredIntegrity = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskMovementEnforceSuccIntegrity = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskActivityProperties = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskPropertiesClass = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskPropertiesColor = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskPropertiesMilestone = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskPropertiesActivityName = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskSeparatorDetails = New System.Windows.Forms.ToolStripSeparator
        Me.cmuTaskDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskSearchCodes = New System.Windows.Forms.ToolStripMenuItem
        Me.cmucboTaskCalendar = New System.Windows.Forms.ToolStripComboBox
        Me.cmuLink = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmuLinkRestricted = New System.Windows.Forms.ToolStripTextBox
        Me.cmuLinkFS = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuLinkFF = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuLinkSS = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuLinkSF = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuLinkSeparatorType = New System.Windows.Forms.ToolStripSeparator
        Me.cmuLinkResetOffsets = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuLinkHighLightNegFreeSlack = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuLinkSeparatorOffsets = New System.Windows.Forms.ToolStripSeparator
        Me.cmuLinkDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuLinkSeparatorProperties = New System.Windows.Forms.ToolStripSeparator
        Me.cmuLinkProperties = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuPasteTasks = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmuPasteTasksBtn = New System.Windows.Forms.ToolStripMenuItem
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.prtScreen = New System.Drawing.Printing.PrintDocument
        Me.tspLink = New System.Windows.Forms.ToolStripPanel
        Me.cmuFence = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsiFenceSelectAllInside = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiFenceSelectAllOutside = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.tsiFenceZoom = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTextBox = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmuTextBoxCut = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTextBoxCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTextBoxEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.tssTextBoxEditHide = New System.Windows.Forms.ToolStripSeparator
        Me.cmuTextBoxHide = New System.Windows.Forms.ToolStripMenuItem
        Me.tssTextBoxHideDelete = New System.Windows.Forms.ToolStripSeparator
        Me.cmuTextBoxDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.tssTextBoxDeleteAttach = New System.Windows.Forms.ToolStripSeparator
        Me.cmuTextBoxAttach = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTextBoxDetach = New System.Windows.Forms.ToolStripMenuItem
        Me.tssTextBoxDetachProperties = New System.Windows.Forms.ToolStripSeparator
        Me.cmuTextBoxProperties = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuMarkerLine = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmuMarkerLineDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator
        Me.cmuMarkerLineProjectStart = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuMarkerLineProjectEnd = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuMarkerLineProjectUpdate = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator
        Me.cmuAddMarkerLineNote = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator
        Me.cmuMarkerLineAcceptEarlyStart = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuMarkerLineAcceptLateStart = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuMarkerLineUpdateSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.cmuMarkerLineProperties = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuMarkerLinesAnchorLines = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuPrintZone = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmuPrintZoneProperties = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuPrintZoneShowPrintZones = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuPrintZoneHidePrintZones = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.cmuPrintZoneCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuPrintZonePaste = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuPrintZoneDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTaskName = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmuTaskNameProperties = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuBandName = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmuBandNameProperties = New System.Windows.Forms.ToolStripMenuItem
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.tmrAutoSave = New System.Windows.Forms.Timer(Me.components)
        Me.tmrAutoSaveFlashOn = New System.Windows.Forms.Timer(Me.components)
        Me.tmrAutoSaveFlashOff = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.cmuImage = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmuImageDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuImageProperties = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.msMain.SuspendLayout()
        Me.tscChart.BottomToolStripPanel.SuspendLayout()
        Me.tscChart.ContentPanel.SuspendLayout()
        Me.tscChart.LeftToolStripPanel.SuspendLayout()
        Me.tscChart.RightToolStripPanel.SuspendLayout()
        Me.tscChart.TopToolStripPanel.SuspendLayout()
        Me.tscChart.SuspendLayout()
        Me.ssLinkSelected.SuspendLayout()
        Me.ssTaskSelected.SuspendLayout()
        Me.ssSelectedNote.SuspendLayout()
        Me.ssBandSelected.SuspendLayout()
        Me.ssMouseAt.SuspendLayout()
        Me.ssCalendarSelected.SuspendLayout()
        Me.spcChart.Panel1.SuspendLayout()
        Me.spcChart.Panel2.SuspendLayout()
        Me.spcChart.SuspendLayout()
        CType(Me.tbrChartRowHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmuRowHeight.SuspendLayout()
        Me.spcChartResources.Panel1.SuspendLayout()
        Me.spcChartResources.Panel2.SuspendLayout()
        Me.spcChartResources.SuspendLayout()
        Me.pnlRichTextBox.SuspendLayout()
        Me.tbRichText.SuspendLayout()
        CType(Me.pbxChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxResources, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcCalendar.Panel1.SuspendLayout()
        Me.spcCalendar.Panel2.SuspendLayout()
        Me.spcCalendar.SuspendLayout()
        Me.tsHideActivitiesAndEmptyRows.SuspendLayout()
        CType(Me.pbxCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmuCalendar.SuspendLayout()
        Me.pnlActiveProject.SuspendLayout()
        Me.tsTaskDefault.SuspendLayout()
        Me.tsExpandCollapseBands.SuspendLayout()
        Me.tsTaskSnap.SuspendLayout()
        Me.tsPrintZones.SuspendLayout()
        Me.tsTaskPropertiesMove.SuspendLayout()
        Me.tsTaskFilters.SuspendLayout()
        Me.tsChartRows.SuspendLayout()
        Me.tsRtbText.SuspendLayout()
        Me.tsChartView.SuspendLayout()
        Me.tsLinkView.SuspendLayout()
        Me.tsTaskView.SuspendLayout()
        Me.tsBands.SuspendLayout()
        Me.tsFence.SuspendLayout()
        Me.tsLinkType.SuspendLayout()
        Me.tsChartScale.SuspendLayout()
        Me.tsNoteView.SuspendLayout()
        Me.tsCriticalPath.SuspendLayout()
        Me.cmuChart.SuspendLayout()
        Me.cmuBand.SuspendLayout()
        Me.cmuTask.SuspendLayout()
        Me.cmuLink.SuspendLayout()
        Me.cmuPasteTasks.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmuFence.SuspendLayout()
        Me.cmuTextBox.SuspendLayout()
        Me.cmuMarkerLine.SuspendLayout()
        Me.cmuPrintZone.SuspendLayout()
        Me.cmuTaskName.SuspendLayout()
        Me.cmuBandName.SuspendLayout()
        Me.cmuImage.SuspendLayout()
        Me.SuspendLayout()
        'msMain
        Me.msMain.AllowDrop = True
        Me.msMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView, Me.ChartToolStripMenuItem, Me.ScaleToolStripMenuItem, Me.SearchToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.msMain.Location = New System.Drawing.Point(0, 0)
        Me.msMain.Name = "msMain"
        Me.msMain.Size = New System.Drawing.Size(1014, 24)
        Me.msMain.TabIndex = 51
        Me.msMain.Text = "MenuStrip1"
        Me.msMain.Visible = False
        'mnuFile
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSaveProject, Me.mnuSaveProjectAs, Me.ToolStripSeparator7, Me.mnuFileImport, Me.mnuFileExport, Me.mnuBandCheckIn, Me.mnuBandCheckOut, Me.mnuFileOpenShadowProject, Me.ToolStripSeparator18, Me.mnuFilePrint, Me.ToolStripSeparator50, Me.mnuFileSaveUserSettings, Me.mnuFileResetUserSettings, Me.ToolStripSeparator6, Me.mnuCloseProject, Me.mnuFileCloseShadowProject, Me.ToolStripSeparator32})
        Me.mnuFile.MergeAction = System.Windows.Forms.MergeAction.MatchOnly
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        'mnuSaveProject
        Me.mnuSaveProject.Image = My.Resources.Resources.saveHS
        Me.mnuSaveProject.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuSaveProject.MergeIndex = 4
        Me.mnuSaveProject.Name = "mnuSaveProject"
        Me.mnuSaveProject.Size = New System.Drawing.Size(349, 22)
        Me.mnuSaveProject.Text = "Save Project"
        'mnuSaveProjectAs
        Me.mnuSaveProjectAs.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuSaveProjectAs.MergeIndex = 5
        Me.mnuSaveProjectAs.Name = "mnuSaveProjectAs"
        Me.mnuSaveProjectAs.Size = New System.Drawing.Size(349, 22)
        Me.mnuSaveProjectAs.Text = "Save Project As..."
        'ToolStripSeparator7
        Me.ToolStripSeparator7.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.ToolStripSeparator7.MergeIndex = 8
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(346, 6)
        'mnuFileImport
        Me.mnuFileImport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileImportExcel, Me.PrimaveraToolStripMenuItem})
        Me.mnuFileImport.MergeAction = System.Windows.Forms.MergeAction.MatchOnly
        Me.mnuFileImport.Name = "mnuFileImport"
        Me.mnuFileImport.Size = New System.Drawing.Size(349, 22)
        Me.mnuFileImport.Text = "Import"
        Me.mnuFileImport.ToolTipText = "Import Data into the current project"
        'mnuFileImportExcel
        Me.mnuFileImportExcel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileImportExcelActivities, Me.mnuFileImportExcelBands, Me.mnuFileImportExcelLinks, Me.mnuFileImportExcelActivitiesBandLinks, Me.mnuFileImportExcelResources})
        Me.mnuFileImportExcel.Name = "mnuFileImportExcel"
        Me.mnuFileImportExcel.Size = New System.Drawing.Size(167, 22)
        Me.mnuFileImportExcel.Text = "Excel Data (03-07)"
        Me.mnuFileImportExcel.ToolTipText = "Import Excel (2003 or 2007) Data into the current project"
        'mnuFileImportExcelActivities
        Me.mnuFileImportExcelActivities.Name = "mnuFileImportExcelActivities"
        Me.mnuFileImportExcelActivities.Size = New System.Drawing.Size(206, 22)
        Me.mnuFileImportExcelActivities.Text = "Activities"
        Me.mnuFileImportExcelActivities.ToolTipText = "Import Excel Activity data into the current project"
        'mnuFileImportExcelBands
        Me.mnuFileImportExcelBands.Name = "mnuFileImportExcelBands"
        Me.mnuFileImportExcelBands.Size = New System.Drawing.Size(206, 22)
        Me.mnuFileImportExcelBands.Text = "Bands"
        Me.mnuFileImportExcelBands.ToolTipText = "Import Excel Band data into the current project"
        'mnuFileImportExcelLinks
        Me.mnuFileImportExcelLinks.Name = "mnuFileImportExcelLinks"
        Me.mnuFileImportExcelLinks.Size = New System.Drawing.Size(206, 22)
        Me.mnuFileImportExcelLinks.Text = "Links"
        Me.mnuFileImportExcelLinks.ToolTipText = "Import Excel Link data into the current project"
        'mnuFileImportExcelActivitiesBandLinks
        Me.mnuFileImportExcelActivitiesBandLinks.Name = "mnuFileImportExcelActivitiesBandLinks"
        Me.mnuFileImportExcelActivitiesBandLinks.Size = New System.Drawing.Size(206, 22)
        Me.mnuFileImportExcelActivitiesBandLinks.Text = "Activities, Bands, && Links"
        Me.mnuFileImportExcelActivitiesBandLinks.ToolTipText = "Import Bands, Activities, and Links from Excel"
        'mnuFileImportExcelResources
        Me.mnuFileImportExcelResources.Name = "mnuFileImportExcelResources"
        Me.mnuFileImportExcelResources.Size = New System.Drawing.Size(206, 22)
        Me.mnuFileImportExcelResources.Text = "Resources"
        Me.mnuFileImportExcelResources.ToolTipText = "Import Excel Resource data into the current project"
        'PrimaveraToolStripMenuItem
        Me.PrimaveraToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileImportPrimaveraP3Excel, Me.mnuFileImportPrimaveraP3Dbf})
        Me.PrimaveraToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.MatchOnly
        Me.PrimaveraToolStripMenuItem.Name = "PrimaveraToolStripMenuItem"
        Me.PrimaveraToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.PrimaveraToolStripMenuItem.Text = "Primavera"
        'mnuFileImportPrimaveraP3Excel
        Me.mnuFileImportPrimaveraP3Excel.Name = "mnuFileImportPrimaveraP3Excel"
        Me.mnuFileImportPrimaveraP3Excel.Size = New System.Drawing.Size(116, 22)
        Me.mnuFileImportPrimaveraP3Excel.Text = "P3 Excel"
        'mnuFileImportPrimaveraP3Dbf
        Me.mnuFileImportPrimaveraP3Dbf.Name = "mnuFileImportPrimaveraP3Dbf"
        Me.mnuFileImportPrimaveraP3Dbf.Size = New System.Drawing.Size(116, 22)
        Me.mnuFileImportPrimaveraP3Dbf.Text = "P3 Dbf"
        Me.mnuFileImportPrimaveraP3Dbf.ToolTipText = "Import a P3 dbf File"
        'mnuFileExport
        Me.mnuFileExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileExportMSP2007XML, Me.mnuFileExportP3DBF, Me.mnuFileExportP6v2XML, Me.mnuFileExportP6v7XML, Me.mnuFileExportExcelXls, Me.Excel07DataxlsxToolStripMenuItem, Me.ExcelFormsToolStripMenuItem, Me.ExcelFormsxlsxToolStripMenuItem})
        Me.mnuFileExport.MergeAction = System.Windows.Forms.MergeAction.MatchOnly
        Me.mnuFileExport.Name = "mnuFileExport"
        Me.mnuFileExport.Size = New System.Drawing.Size(349, 22)
        Me.mnuFileExport.Text = "Export"
        'mnuFileExportMSP2007XML
        Me.mnuFileExportMSP2007XML.Name = "mnuFileExportMSP2007XML"
        Me.mnuFileExportMSP2007XML.Size = New System.Drawing.Size(185, 22)
        Me.mnuFileExportMSP2007XML.Text = "MS Project 2007 XML"
        Me.mnuFileExportMSP2007XML.ToolTipText = "Save the Selected Project in Microsoft Project 2007 XML Format"
        'mnuFileExportP3DBF
        Me.mnuFileExportP3DBF.Name = "mnuFileExportP3DBF"
        Me.mnuFileExportP3DBF.Size = New System.Drawing.Size(185, 22)
        Me.mnuFileExportP3DBF.Text = "P3 DBF"
        Me.mnuFileExportP3DBF.ToolTipText = "Save the selected project in a P3 dbase DBF file format"
        'mnuFileExportP6v2XML
        Me.mnuFileExportP6v2XML.Name = "mnuFileExportP6v2XML"
        Me.mnuFileExportP6v2XML.Size = New System.Drawing.Size(185, 22)
        Me.mnuFileExportP6v2XML.Text = "P6.2 XML"
        Me.mnuFileExportP6v2XML.ToolTipText = "Save the Selected Project in Primavera P6.2 XML Format"
        'mnuFileExportP6v7XML
        Me.mnuFileExportP6v7XML.Name = "mnuFileExportP6v7XML"
        Me.mnuFileExportP6v7XML.Size = New System.Drawing.Size(185, 22)
        Me.mnuFileExportP6v7XML.Text = "P6.7 XML"
        'mnuFileExportExcelXls
        Me.mnuFileExportExcelXls.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileExportXlsActivities, Me.mnuFileExportXlsBands, Me.mnuFileExportXlsLinks, Me.mnuFileExportXlsActivitiesBandsLinks, Me.mnuFileExportXlsAccountingData, Me.mnuFileExportXlsResources})
        Me.mnuFileExportExcelXls.Name = "mnuFileExportExcelXls"
        Me.mnuFileExportExcelXls.Size = New System.Drawing.Size(185, 22)
        Me.mnuFileExportExcelXls.Text = "Excel 03 Data (xls)"
        Me.mnuFileExportExcelXls.ToolTipText = "Save the Selected Project Data in an Excel 2003 Spreadsheet"
        'mnuFileExportXlsActivities
        Me.mnuFileExportXlsActivities.Name = "mnuFileExportXlsActivities"
        Me.mnuFileExportXlsActivities.Size = New System.Drawing.Size(187, 22)
        Me.mnuFileExportXlsActivities.Text = "Activities Data (xls)"
        'mnuFileExportXlsBands
        Me.mnuFileExportXlsBands.Name = "mnuFileExportXlsBands"
        Me.mnuFileExportXlsBands.Size = New System.Drawing.Size(187, 22)
        Me.mnuFileExportXlsBands.Text = "Bands Data (xls)"
        'mnuFileExportXlsLinks
        Me.mnuFileExportXlsLinks.Name = "mnuFileExportXlsLinks"
        Me.mnuFileExportXlsLinks.Size = New System.Drawing.Size(187, 22)
        Me.mnuFileExportXlsLinks.Text = "Links Data (xls)"
        'mnuFileExportXlsActivitiesBandsLinks
        Me.mnuFileExportXlsActivitiesBandsLinks.Name = "mnuFileExportXlsActivitiesBandsLinks"
        Me.mnuFileExportXlsActivitiesBandsLinks.Size = New System.Drawing.Size(187, 22)
        Me.mnuFileExportXlsActivitiesBandsLinks.Text = "All Data - A,B,L (xls)"
        'mnuFileExportXlsAccountingData
        Me.mnuFileExportXlsAccountingData.Name = "mnuFileExportXlsAccountingData"
        Me.mnuFileExportXlsAccountingData.Size = New System.Drawing.Size(187, 22)
        Me.mnuFileExportXlsAccountingData.Text = "Accounting Data (xls)"
        Me.mnuFileExportXlsAccountingData.Visible = False
        'mnuFileExportXlsResources
        Me.mnuFileExportXlsResources.Name = "mnuFileExportXlsResources"
        Me.mnuFileExportXlsResources.Size = New System.Drawing.Size(187, 22)
        Me.mnuFileExportXlsResources.Text = "Resources (xls)"
        'Excel07DataxlsxToolStripMenuItem
        Me.Excel07DataxlsxToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileExportXlsxActivities, Me.mnuFileExportXlsxBands, Me.mnuFileExportXlsxLinks, Me.mnuFileExportXlsxAll, Me.mnuFileExportXlsxAccountingData})
        Me.Excel07DataxlsxToolStripMenuItem.Name = "Excel07DataxlsxToolStripMenuItem"
        Me.Excel07DataxlsxToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.Excel07DataxlsxToolStripMenuItem.Text = "Excel 07 Data (xlsx)"
        Me.Excel07DataxlsxToolStripMenuItem.ToolTipText = "Save the Selected Project Data in as Excel 2007 Spreadsheet"
        'mnuFileExportXlsxActivities
        Me.mnuFileExportXlsxActivities.Name = "mnuFileExportXlsxActivities"
        Me.mnuFileExportXlsxActivities.Size = New System.Drawing.Size(192, 22)
        Me.mnuFileExportXlsxActivities.Text = "Activities Data (xlsx)"
        'mnuFileExportXlsxBands
        Me.mnuFileExportXlsxBands.Name = "mnuFileExportXlsxBands"
        Me.mnuFileExportXlsxBands.Size = New System.Drawing.Size(192, 22)
        Me.mnuFileExportXlsxBands.Text = "Bands Data (xlsx)"
        'mnuFileExportXlsxLinks
        Me.mnuFileExportXlsxLinks.Name = "mnuFileExportXlsxLinks"
        Me.mnuFileExportXlsxLinks.Size = New System.Drawing.Size(192, 22)
        Me.mnuFileExportXlsxLinks.Text = "Links Data (xlsx)"
        'mnuFileExportXlsxAll
        Me.mnuFileExportXlsxAll.Name = "mnuFileExportXlsxAll"
        Me.mnuFileExportXlsxAll.Size = New System.Drawing.Size(192, 22)
        Me.mnuFileExportXlsxAll.Text = "All Data - A,B,L (xlsx)"
        'mnuFileExportXlsxAccountingData
        Me.mnuFileExportXlsxAccountingData.Name = "mnuFileExportXlsxAccountingData"
        Me.mnuFileExportXlsxAccountingData.Size = New System.Drawing.Size(192, 22)
        Me.mnuFileExportXlsxAccountingData.Text = "Accounting Data (xlsx)"
        Me.mnuFileExportXlsxAccountingData.Visible = False
        'ExcelFormsToolStripMenuItem
        Me.ExcelFormsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileExportXlsFormsActivities, Me.mnuFileExportXlsFormActivityProgress, Me.mnuFileExportXlsFormsBands, Me.mnuFileExportXlsFormsLinks, Me.mnuFileExportXlsFormsAll, Me.mnuFileExportExcelXlsFormResources})
        Me.ExcelFormsToolStripMenuItem.Name = "ExcelFormsToolStripMenuItem"
        Me.ExcelFormsToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ExcelFormsToolStripMenuItem.Text = "Excel 03 Forms (xls)"
        Me.ExcelFormsToolStripMenuItem.ToolTipText = "Create a Template with Column Headers for Importing Data into DalreLia"
        'mnuFileExportXlsFormsActivities
        Me.mnuFileExportXlsFormsActivities.Name = "mnuFileExportXlsFormsActivities"
        Me.mnuFileExportXlsFormsActivities.Size = New System.Drawing.Size(261, 22)
        Me.mnuFileExportXlsFormsActivities.Text = "Activities (Blank Form .xls)"
        'mnuFileExportXlsFormActivityProgress
        Me.mnuFileExportXlsFormActivityProgress.Name = "mnuFileExportXlsFormActivityProgress"
        Me.mnuFileExportXlsFormActivityProgress.Size = New System.Drawing.Size(261, 22)
        Me.mnuFileExportXlsFormActivityProgress.Text = "Activity Progress Update Form (.xls)"
        Me.mnuFileExportXlsFormActivityProgress.Visible = False
        'mnuFileExportXlsFormsBands
        Me.mnuFileExportXlsFormsBands.Name = "mnuFileExportXlsFormsBands"
        Me.mnuFileExportXlsFormsBands.Size = New System.Drawing.Size(261, 22)
        Me.mnuFileExportXlsFormsBands.Text = "Bands (Blank Form .xls)"
        'mnuFileExportXlsFormsLinks
        Me.mnuFileExportXlsFormsLinks.Name = "mnuFileExportXlsFormsLinks"
        Me.mnuFileExportXlsFormsLinks.Size = New System.Drawing.Size(261, 22)
        Me.mnuFileExportXlsFormsLinks.Text = "Links (Blank Form .xls)"
        'mnuFileExportXlsFormsAll
        Me.mnuFileExportXlsFormsAll.Name = "mnuFileExportXlsFormsAll"
        Me.mnuFileExportXlsFormsAll.Size = New System.Drawing.Size(261, 22)
        Me.mnuFileExportXlsFormsAll.Text = "All in One (Blank Form .xls)"
        'mnuFileExportExcelXlsFormResources
        Me.mnuFileExportExcelXlsFormResources.Name = "mnuFileExportExcelXlsFormResources"
        Me.mnuFileExportExcelXlsFormResources.Size = New System.Drawing.Size(261, 22)
        Me.mnuFileExportExcelXlsFormResources.Text = "Resources (Blank Form .xls)"
        'ExcelFormsxlsxToolStripMenuItem
        Me.ExcelFormsxlsxToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileExportXlsxFormsActivities, Me.mnuFileExportXlsxFormsBands, Me.mnuFileExportXlsxFormsLinks, Me.mnuFileExportXlsxFormsAll, Me.mnuFileExportExcelXlsxFormResources})
        Me.ExcelFormsxlsxToolStripMenuItem.Name = "ExcelFormsxlsxToolStripMenuItem"
        Me.ExcelFormsxlsxToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ExcelFormsxlsxToolStripMenuItem.Text = "Excel 07 Forms (xlsx)"
        Me.ExcelFormsxlsxToolStripMenuItem.ToolTipText = "Create a Template with Column Headers for Importing Data into DalreLia"
        'mnuFileExportXlsxFormsActivities
        Me.mnuFileExportXlsxFormsActivities.Name = "mnuFileExportXlsxFormsActivities"
        Me.mnuFileExportXlsxFormsActivities.Size = New System.Drawing.Size(222, 22)
        Me.mnuFileExportXlsxFormsActivities.Text = "Activities (Blank Form .xlsx)"
        'mnuFileExportXlsxFormsBands
        Me.mnuFileExportXlsxFormsBands.Name = "mnuFileExportXlsxFormsBands"
        Me.mnuFileExportXlsxFormsBands.Size = New System.Drawing.Size(222, 22)
        Me.mnuFileExportXlsxFormsBands.Text = "Bands (Blank Form .xlsx)"
        'mnuFileExportXlsxFormsLinks
        Me.mnuFileExportXlsxFormsLinks.Name = "mnuFileExportXlsxFormsLinks"
        Me.mnuFileExportXlsxFormsLinks.Size = New System.Drawing.Size(222, 22)
        Me.mnuFileExportXlsxFormsLinks.Text = "Links (Blank Form .xlsx)"
        'mnuFileExportXlsxFormsAll
        Me.mnuFileExportXlsxFormsAll.Name = "mnuFileExportXlsxFormsAll"
        Me.mnuFileExportXlsxFormsAll.Size = New System.Drawing.Size(222, 22)
        Me.mnuFileExportXlsxFormsAll.Text = "All in One (Blank Form .xlsx)"
        'mnuFileExportExcelXlsxFormResources
        Me.mnuFileExportExcelXlsxFormResources.Name = "mnuFileExportExcelXlsxFormResources"
        Me.mnuFileExportExcelXlsxFormResources.Size = New System.Drawing.Size(222, 22)
        Me.mnuFileExportExcelXlsxFormResources.Text = "Resources (Blank Form .xlsx)"
        'mnuBandCheckIn
        Me.mnuBandCheckIn.Image = CType(resources.GetObject("mnuBandCheckIn.Image"), System.Drawing.Image)
        Me.mnuBandCheckIn.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuBandCheckIn.MergeIndex = 9
        Me.mnuBandCheckIn.Name = "mnuBandCheckIn"
        Me.mnuBandCheckIn.Size = New System.Drawing.Size(349, 22)
        Me.mnuBandCheckIn.Text = "Band Check-In"
        Me.mnuBandCheckIn.Visible = False
        'mnuBandCheckOut
        Me.mnuBandCheckOut.Image = CType(resources.GetObject("mnuBandCheckOut.Image"), System.Drawing.Image)
        Me.mnuBandCheckOut.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuBandCheckOut.MergeIndex = 10
        Me.mnuBandCheckOut.Name = "mnuBandCheckOut"
        Me.mnuBandCheckOut.Size = New System.Drawing.Size(349, 22)
        Me.mnuBandCheckOut.Text = "Band Check-Out"
        Me.mnuBandCheckOut.Visible = False
        'mnuFileOpenShadowProject
        Me.mnuFileOpenShadowProject.Image = My.Resources.Resources.ShadowProjectOpen
        Me.mnuFileOpenShadowProject.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuFileOpenShadowProject.MergeIndex = 11
        Me.mnuFileOpenShadowProject.Name = "mnuFileOpenShadowProject"
        Me.mnuFileOpenShadowProject.Size = New System.Drawing.Size(349, 22)
        Me.mnuFileOpenShadowProject.Text = "Open Shadow Project"
        'ToolStripSeparator18
        Me.ToolStripSeparator18.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.ToolStripSeparator18.MergeIndex = 12
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(346, 6)
        'mnuFilePrint
        Me.mnuFilePrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFilePrintBatchPrint, Me.mnuFilePrintBatchPreview, Me.mnuFilePrintBatchChangeBatchPrinter})
        Me.mnuFilePrint.Image = My.Resources.Resources.PrintHS
        Me.mnuFilePrint.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuFilePrint.MergeIndex = 13
        Me.mnuFilePrint.Name = "mnuFilePrint"
        Me.mnuFilePrint.Size = New System.Drawing.Size(349, 22)
        Me.mnuFilePrint.Text = "PrintZones..."
        Me.mnuFilePrint.ToolTipText = "Prints All the Print Zones Selected For Batch Print"
        'mnuFilePrintBatchPrint
        Me.mnuFilePrintBatchPrint.Image = My.Resources.Resources.PrintZoneShow
        Me.mnuFilePrintBatchPrint.Name = "mnuFilePrintBatchPrint"
        Me.mnuFilePrintBatchPrint.Size = New System.Drawing.Size(213, 22)
        Me.mnuFilePrintBatchPrint.Text = "Print Batch Printzones"
        'mnuFilePrintBatchPreview
        Me.mnuFilePrintBatchPreview.Image = My.Resources.Resources.PrintPreviewHS
        Me.mnuFilePrintBatchPreview.Name = "mnuFilePrintBatchPreview"
        Me.mnuFilePrintBatchPreview.Size = New System.Drawing.Size(213, 22)
        Me.mnuFilePrintBatchPreview.Text = "Preview Batch Printzones"
        'mnuFilePrintBatchChangeBatchPrinter
        Me.mnuFilePrintBatchChangeBatchPrinter.Image = My.Resources.Resources.PrintSetupHS
        Me.mnuFilePrintBatchChangeBatchPrinter.Name = "mnuFilePrintBatchChangeBatchPrinter"
        Me.mnuFilePrintBatchChangeBatchPrinter.Size = New System.Drawing.Size(213, 22)
        Me.mnuFilePrintBatchChangeBatchPrinter.Text = "Change PrintZone Printers"
        'ToolStripSeparator50
        Me.ToolStripSeparator50.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.ToolStripSeparator50.MergeIndex = 14
        Me.ToolStripSeparator50.Name = "ToolStripSeparator50"
        Me.ToolStripSeparator50.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripSeparator50.Size = New System.Drawing.Size(346, 6)
        'mnuFileSaveUserSettings
        Me.mnuFileSaveUserSettings.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuFileSaveUserSettings.MergeIndex = 15
        Me.mnuFileSaveUserSettings.Name = "mnuFileSaveUserSettings"
        Me.mnuFileSaveUserSettings.Size = New System.Drawing.Size(349, 22)
        Me.mnuFileSaveUserSettings.Text = "Copy Selected Project Settings to DalreLia Default"
        Me.mnuFileSaveUserSettings.ToolTipText = "Save Selected Project Property Settings as DalreLia Default Property Values (Use" & _
            "d for New Projects)"
        'mnuFileResetUserSettings
        Me.mnuFileResetUserSettings.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuFileResetUserSettings.MergeIndex = 16
        Me.mnuFileResetUserSettings.Name = "mnuFileResetUserSettings"
        Me.mnuFileResetUserSettings.Size = New System.Drawing.Size(349, 22)
        Me.mnuFileResetUserSettings.Text = "Copy DalreLia Default Settings to Selected Project"
        Me.mnuFileResetUserSettings.ToolTipText = "Reset Selected Project Property Settings to DalreLia Default Property Settings"
        'ToolStripSeparator6
        Me.ToolStripSeparator6.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.ToolStripSeparator6.MergeIndex = 17
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(346, 6)
        'mnuCloseProject
        Me.mnuCloseProject.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuCloseProject.MergeIndex = 18
        Me.mnuCloseProject.Name = "mnuCloseProject"
        Me.mnuCloseProject.Size = New System.Drawing.Size(349, 22)
        Me.mnuCloseProject.Text = "Close Project"
        'mnuFileCloseShadowProject
        Me.mnuFileCloseShadowProject.Image = My.Resources.Resources.ShadowProjectClose
        Me.mnuFileCloseShadowProject.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuFileCloseShadowProject.MergeIndex = 11
        Me.mnuFileCloseShadowProject.Name = "mnuFileCloseShadowProject"
        Me.mnuFileCloseShadowProject.Size = New System.Drawing.Size(349, 22)
        Me.mnuFileCloseShadowProject.Text = "Close Shadow Project"
        'ToolStripSeparator32
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(346, 6)
        'mnuEdit
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditProjectProperties, Me.mnuEditPropertyClasses, Me.mnuEditPropertiesAccounting, Me.mnuEditPropertiesDalrelia, Me.ToolStripSeparator20, Me.mnuEditProjectUsers, Me.mnuEditResources, Me.mnuEditActivitySearchCodes, Me.mnuEditAccountingCost, Me.TrendDataToolStripMenuItem, Me.ToolStripSeparator23, Me.mnuEditCalendars, Me.ToolStripSeparator31, Me.mnuEditProjectSettings, Me.mnuEditAutoSaveSettings, Me.ToolStripSeparator26, Me.mnuEditResetUserPreferencesToDefault, Me.mnuEditProjectSettingsTable})
        Me.mnuEdit.MergeAction = System.Windows.Forms.MergeAction.MatchOnly
        Me.mnuEdit.MergeIndex = 1
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
        Me.mnuEdit.Text = "&Edit"
        'mnuEditProjectProperties
        Me.mnuEditProjectProperties.Image = My.Resources.Resources.PropertiesHS
        Me.mnuEditProjectProperties.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuEditProjectProperties.MergeIndex = 0
        Me.mnuEditProjectProperties.Name = "mnuEditProjectProperties"
        Me.mnuEditProjectProperties.Size = New System.Drawing.Size(247, 22)
        Me.mnuEditProjectProperties.Text = "Project Properties"
        Me.mnuEditProjectProperties.ToolTipText = "Edit Project Properties"
        'mnuEditPropertyClasses
        Me.mnuEditPropertyClasses.Image = My.Resources.Resources.PropertyClass
        Me.mnuEditPropertyClasses.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuEditPropertyClasses.MergeIndex = 1
        Me.mnuEditPropertyClasses.Name = "mnuEditPropertyClasses"
        Me.mnuEditPropertyClasses.Size = New System.Drawing.Size(247, 22)
        Me.mnuEditPropertyClasses.Text = "Class Properties"
        Me.mnuEditPropertyClasses.ToolTipText = "Edit Class Properties"
        'mnuEditPropertiesAccounting
        Me.mnuEditPropertiesAccounting.Image = My.Resources.Resources.CostAccounting
        Me.mnuEditPropertiesAccounting.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuEditPropertiesAccounting.MergeIndex = 2
        Me.mnuEditPropertiesAccounting.Name = "mnuEditPropertiesAccounting"
        Me.mnuEditPropertiesAccounting.Size = New System.Drawing.Size(247, 22)
        Me.mnuEditPropertiesAccounting.Text = "Cost Accounting Properties"
        Me.mnuEditPropertiesAccounting.ToolTipText = "Edit Accounting Cost Properties"
        'mnuEditPropertiesDalrelia
        Me.mnuEditPropertiesDalrelia.Image = My.Resources.Resources.DalreliaAll
        Me.mnuEditPropertiesDalrelia.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuEditPropertiesDalrelia.MergeIndex = 3
        Me.mnuEditPropertiesDalrelia.Name = "mnuEditPropertiesDalrelia"
        Me.mnuEditPropertiesDalrelia.Size = New System.Drawing.Size(247, 22)
        Me.mnuEditPropertiesDalrelia.Text = "DalreLia Band Properties"
        'ToolStripSeparator20
        Me.ToolStripSeparator20.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.ToolStripSeparator20.MergeIndex = 4
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(244, 6)
        'mnuEditProjectUsers
        Me.mnuEditProjectUsers.Image = CType(resources.GetObject("mnuEditProjectUsers.Image"), System.Drawing.Image)
        Me.mnuEditProjectUsers.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuEditProjectUsers.MergeIndex = 5
        Me.mnuEditProjectUsers.Name = "mnuEditProjectUsers"
        Me.mnuEditProjectUsers.Size = New System.Drawing.Size(247, 22)
        Me.mnuEditProjectUsers.Text = "Project Users"
        Me.mnuEditProjectUsers.Visible = True
        'mnuEditResources
        Me.mnuEditResources.Image = CType(resources.GetObject("mnuEditResources.Image"), System.Drawing.Image)
        Me.mnuEditResources.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuEditResources.MergeIndex = 6
        Me.mnuEditResources.Name = "mnuEditResources"
        Me.mnuEditResources.Size = New System.Drawing.Size(247, 22)
        Me.mnuEditResources.Text = "Resources"
        Me.mnuEditResources.ToolTipText = "Edit Resources"
        'mnuEditActivitySearchCodes
        Me.mnuEditActivitySearchCodes.Image = My.Resources.Resources.TaskSearchv2
        Me.mnuEditActivitySearchCodes.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuEditActivitySearchCodes.MergeIndex = 7
        Me.mnuEditActivitySearchCodes.Name = "mnuEditActivitySearchCodes"
        Me.mnuEditActivitySearchCodes.Size = New System.Drawing.Size(247, 22)
        Me.mnuEditActivitySearchCodes.Text = "Activity Search Codes"
        Me.mnuEditActivitySearchCodes.ToolTipText = "Edit Activity Search Codes"
        'mnuEditAccountingCost
        Me.mnuEditAccountingCost.Image = My.Resources.Resources.CostAccounting
        Me.mnuEditAccountingCost.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuEditAccountingCost.MergeIndex = 8
        Me.mnuEditAccountingCost.Name = "mnuEditAccountingCost"
        Me.mnuEditAccountingCost.Size = New System.Drawing.Size(247, 22)
        Me.mnuEditAccountingCost.Text = "Cost Accounting"
        Me.mnuEditAccountingCost.ToolTipText = "Edit Activity Accounting Cost Values"
        'TrendDataToolStripMenuItem
        Me.TrendDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditProjectTrendDataSave, Me.mnuProjectTrendDataClear, Me.mnuProjectTrendDataDisableAll})
        Me.TrendDataToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.TrendDataToolStripMenuItem.MergeIndex = 9
        Me.TrendDataToolStripMenuItem.Name = "TrendDataToolStripMenuItem"
        Me.TrendDataToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.TrendDataToolStripMenuItem.Text = "Project Trend Data"
        'mnuEditProjectTrendDataSave
        Me.mnuEditProjectTrendDataSave.Name = "mnuEditProjectTrendDataSave"
        Me.mnuEditProjectTrendDataSave.Size = New System.Drawing.Size(174, 22)
        Me.mnuEditProjectTrendDataSave.Text = "Save Data Now"
        Me.mnuEditProjectTrendDataSave.ToolTipText = "Save the Scheduled Finish Dates for All Milestones, Activities, and Band with Tre" & _
            "nd Data Enabled"
        'mnuProjectTrendDataClear
        Me.mnuProjectTrendDataClear.Name = "mnuProjectTrendDataClear"
        Me.mnuProjectTrendDataClear.Size = New System.Drawing.Size(174, 22)
        Me.mnuProjectTrendDataClear.Text = "Clear All Data"
        Me.mnuProjectTrendDataClear.ToolTipText = "Delete All Trend Data that has been saved"
        'mnuProjectTrendDataDisableAll
        Me.mnuProjectTrendDataDisableAll.Name = "mnuProjectTrendDataDisableAll"
        Me.mnuProjectTrendDataDisableAll.Size = New System.Drawing.Size(174, 22)
        Me.mnuProjectTrendDataDisableAll.Text = "Disable All Enabled"
        Me.mnuProjectTrendDataDisableAll.ToolTipText = "Disable Trend Data for all Milestones, Activities, and Bands"
        'ToolStripSeparator23
        Me.ToolStripSeparator23.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.ToolStripSeparator23.MergeIndex = 10
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(244, 6)
        'mnuEditCalendars
        Me.mnuEditCalendars.Image = My.Resources.Resources.Calendar_scheduleHS
        Me.mnuEditCalendars.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuEditCalendars.MergeIndex = 11
        Me.mnuEditCalendars.Name = "mnuEditCalendars"
        Me.mnuEditCalendars.Size = New System.Drawing.Size(247, 22)
        Me.mnuEditCalendars.Text = "Calendars"
        Me.mnuEditCalendars.ToolTipText = "Edit Calendars"
        'ToolStripSeparator31
        Me.ToolStripSeparator31.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.ToolStripSeparator31.MergeIndex = 12
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(244, 6)
        'mnuEditProjectSettings
        Me.mnuEditProjectSettings.Image = My.Resources.Resources.PropertiesHS
        Me.mnuEditProjectSettings.Name = "mnuEditProjectSettings"
        Me.mnuEditProjectSettings.Size = New System.Drawing.Size(247, 22)
        Me.mnuEditProjectSettings.Text = "Project Restrictions"
        'mnuEditAutoSaveSettings
        Me.mnuEditAutoSaveSettings.Image = My.Resources.Resources.saveHS
        Me.mnuEditAutoSaveSettings.Name = "mnuEditAutoSaveSettings"
        Me.mnuEditAutoSaveSettings.Size = New System.Drawing.Size(247, 22)
        Me.mnuEditAutoSaveSettings.Text = "AutoSave Settings"
        Me.mnuEditAutoSaveSettings.ToolTipText = "Change Automatic Save Settings"
        'ToolStripSeparator26
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(244, 6)
        'mnuEditResetUserPreferencesToDefault
        Me.mnuEditResetUserPreferencesToDefault.Name = "mnuEditResetUserPreferencesToDefault"
        Me.mnuEditResetUserPreferencesToDefault.Size = New System.Drawing.Size(247, 22)
        Me.mnuEditResetUserPreferencesToDefault.Text = "Reset User Preferences to Default"
        Me.mnuEditResetUserPreferencesToDefault.ToolTipText = "Reset the Project Settings to the Default Settings"
        'mnuEditProjectSettingsTable
        Me.mnuEditProjectSettingsTable.Name = "mnuEditProjectSettingsTable"
        Me.mnuEditProjectSettingsTable.Size = New System.Drawing.Size(247, 22)
        Me.mnuEditProjectSettingsTable.Text = "Project Settings"
        Me.mnuEditProjectSettingsTable.ToolTipText = "View Project Settings"
        'mnuView
        Me.mnuView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewGoToActivity, Me.mnuViewGoToActivityID, Me.ToolStripSeparator42, Me.mnuViewChart, Me.ToolStripSeparator36, Me.mnuViewTable, Me.ToolStripSeparator3, Me.mnuViewToolbars, Me.ToolStripSeparator44, Me.mnuViewResources, Me.mnuViewUsersAuthorized, Me.mnuViewAccountingCost, Me.ReportsToolStripMenuItem, Me.PasteCalendarsToolStripMenuItem})
        Me.mnuView.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuView.MergeIndex = 2
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(44, 20)
        Me.mnuView.Text = "View"
        Me.mnuView.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        'mnuViewGoToActivity
        Me.mnuViewGoToActivity.Image = My.Resources.Resources.DisplayTaskNumbers
        Me.mnuViewGoToActivity.MergeIndex = 1
        Me.mnuViewGoToActivity.Name = "mnuViewGoToActivity"
        Me.mnuViewGoToActivity.Size = New System.Drawing.Size(198, 22)
        Me.mnuViewGoToActivity.Text = "GoTo Activity #"
        Me.mnuViewGoToActivity.ToolTipText = "Go to the Activity Number you Key-In"
        'mnuViewGoToActivityID
        Me.mnuViewGoToActivityID.Image = My.Resources.Resources.TaskDisplayActivityID
        Me.mnuViewGoToActivityID.Name = "mnuViewGoToActivityID"
        Me.mnuViewGoToActivityID.Size = New System.Drawing.Size(198, 22)
        Me.mnuViewGoToActivityID.Text = "GoTo Activity ID"
        Me.mnuViewGoToActivityID.ToolTipText = "Go To the Activity ID Value"
        'ToolStripSeparator42
        Me.ToolStripSeparator42.MergeIndex = 2
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        Me.ToolStripSeparator42.Size = New System.Drawing.Size(195, 6)
        'mnuViewChart
        Me.mnuViewChart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuViewChart.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewChartCalendar, Me.ToolStripSeparator1, Me.mnuViewChartRow, Me.ToolStripSeparator39, Me.mnuViewChartBand, Me.ToolStripSeparator10, Me.mnuViewChartActivity, Me.ToolStripSeparator38, Me.mnuViewChartLink})
        Me.mnuViewChart.Image = My.Resources.Resources.Band1
        Me.mnuViewChart.MergeIndex = 3
        Me.mnuViewChart.Name = "mnuViewChart"
        Me.mnuViewChart.Size = New System.Drawing.Size(198, 22)
        Me.mnuViewChart.Text = "Chart"
        Me.mnuViewChart.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.mnuViewChart.ToolTipText = "Chart Display Settings"
        'mnuViewChartCalendar
        Me.mnuViewChartCalendar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuViewChartCalendar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewChartCalendarSaturdays, Me.mnuViewChartCalendarSundays, Me.mnuViewChartCalendarHolidays, Me.ToolStripSeparator40, Me.mnuViewChartCalendarLinesNoWork, Me.mnuViewChartCalendarLinesDay, Me.mnuViewChartCalendarLinesWeek, Me.mnuViewChartCalendarLinesQuarter, Me.mnuViewChartCalendarLinesMonth, Me.mnuViewChartCalendarLinesYear})
        Me.mnuViewChartCalendar.Name = "mnuViewChartCalendar"
    End Sub

End Class
