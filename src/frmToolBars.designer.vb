Partial Class frmToolBars
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmToolBars))
        Me.OK_Button = New System.Windows.Forms.Button
        Me.chkCalendarDisplayItems = New System.Windows.Forms.CheckBox
        Me.chkScale = New System.Windows.Forms.CheckBox
        Me.tsChartScale = New System.Windows.Forms.ToolStrip
        Me.tsbScalePlus = New System.Windows.Forms.ToolStripButton
        Me.tsbScaleMinus = New System.Windows.Forms.ToolStripButton
        Me.tsbZoomScale = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsiZoomScale500 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale250 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale200 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale175 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale150 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale120 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale110 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale100 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale90 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale80 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale70 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale60 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale50 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale45 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale40 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale35 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale30 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale25 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale20 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale15 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale10 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiZoomScale5 = New System.Windows.Forms.ToolStripMenuItem
        Me.tssScaleSep01 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDayScale = New System.Windows.Forms.ToolStripButton
        Me.tsbWeekScale = New System.Windows.Forms.ToolStripButton
        Me.tsbMonthScale = New System.Windows.Forms.ToolStripButton
        Me.tsbQuarterScale = New System.Windows.Forms.ToolStripButton
        Me.tsbYearScale = New System.Windows.Forms.ToolStripButton
        Me.tsFence = New System.Windows.Forms.ToolStrip
        Me.tsbFence = New System.Windows.Forms.ToolStripButton
        Me.tsbViewPrevious = New System.Windows.Forms.ToolStripButton
        Me.tsbViewNext = New System.Windows.Forms.ToolStripButton
        Me.tsbViewDelete = New System.Windows.Forms.ToolStripButton
        Me.tsbViewFit = New System.Windows.Forms.ToolStripButton
        Me.chkFence = New System.Windows.Forms.CheckBox
        Me.chkChartRows = New System.Windows.Forms.CheckBox
        Me.chkActivities = New System.Windows.Forms.CheckBox
        Me.chkLinks = New System.Windows.Forms.CheckBox
        Me.tsNoteView = New System.Windows.Forms.ToolStrip
        Me.tsbNotesDisplayAll = New System.Windows.Forms.ToolStripButton
        Me.tsbNotesChartDisplay = New System.Windows.Forms.ToolStripButton
        Me.tsbNotesBandDisplay = New System.Windows.Forms.ToolStripButton
        Me.tsbNotesTaskDisplay = New System.Windows.Forms.ToolStripButton
        Me.chkNotes = New System.Windows.Forms.CheckBox
        Me.chkActivityFilters = New System.Windows.Forms.CheckBox
        Me.chkCriticalPath = New System.Windows.Forms.CheckBox
        Me.tsTaskPropertiesMove = New System.Windows.Forms.ToolStrip
        Me.tsbLock = New System.Windows.Forms.ToolStripButton
        Me.tsbLockDay = New System.Windows.Forms.ToolStripButton
        Me.tsbLockRow = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator43 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbMaintainPredIntegrity = New System.Windows.Forms.ToolStripButton
        Me.tsbMaintainSuccIntegrity = New System.Windows.Forms.ToolStripButton
        Me.tsbForcePredIntegrity = New System.Windows.Forms.ToolStripButton
        Me.tsbForceSuccIntegrity = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClearImpactedTasks = New System.Windows.Forms.ToolStripButton
        Me.tsbAllowStartedTaskMove = New System.Windows.Forms.ToolStripButton
        Me.tsbOnTaskMoveKeepDuration = New System.Windows.Forms.ToolStripButton
        Me.chkActivityMovement = New System.Windows.Forms.CheckBox
        Me.tsPrintZones = New System.Windows.Forms.ToolStrip
        Me.tsbPrintZoneNew = New System.Windows.Forms.ToolStripButton
        Me.tsbPrintZoneHide = New System.Windows.Forms.ToolStripButton
        Me.chkPrint = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnLoadSettings = New System.Windows.Forms.Button
        Me.btnSaveSettings = New System.Windows.Forms.Button
        Me.chkMiscellaneous = New System.Windows.Forms.CheckBox
        Me.tsTaskSnap = New System.Windows.Forms.ToolStrip
        Me.tsbSnapsWorkdays = New System.Windows.Forms.ToolStripButton
        Me.tsbSnaps = New System.Windows.Forms.ToolStripSplitButton
        Me.tsbSnapsYear = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbSnapsQuarter = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbSnapsMonth = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbSnapsWeek = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbSnapsDay = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbSnapsHour = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbSnapsMinute = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbSnapsSecond = New System.Windows.Forms.ToolStripMenuItem
        Me.btnResetSettings = New System.Windows.Forms.Button
        Me.chkBandDisplay = New System.Windows.Forms.CheckBox
        Me.tsChartView = New System.Windows.Forms.ToolStrip
        Me.tsbNoSaturday = New System.Windows.Forms.ToolStripButton
        Me.tsbNoSunday = New System.Windows.Forms.ToolStripButton
        Me.tsbNoHoliday = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbNoWorkVertHatch = New System.Windows.Forms.ToolStripButton
        Me.tsbDrawDayLines = New System.Windows.Forms.ToolStripButton
        Me.tsbDrawWeekLines = New System.Windows.Forms.ToolStripButton
        Me.tsbDrawMonthLines = New System.Windows.Forms.ToolStripButton
        Me.tsbDrawQuarterLines = New System.Windows.Forms.ToolStripButton
        Me.tsbDrawYearLines = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.tsChartRows = New System.Windows.Forms.ToolStrip
        Me.tsbChartRowBackgroundStripes = New System.Windows.Forms.ToolStripButton
        Me.tsbDisplayBandRowNumbers = New System.Windows.Forms.ToolStripButton
        Me.tsbDisplayBandNamesOnRows = New System.Windows.Forms.ToolStripButton
        Me.tsbBandSummaryTaskBackground = New System.Windows.Forms.ToolStripButton
        Me.tsbDrawMarkerLineAnchorLines = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbChartRowsAdd = New System.Windows.Forms.ToolStripButton
        Me.tsTaskFilters = New System.Windows.Forms.ToolStrip
        Me.tsbTasksWithNoPreds = New System.Windows.Forms.ToolStripButton
        Me.tsbTasksWithNoSuccs = New System.Windows.Forms.ToolStripButton
        Me.tsbTasksModifiedDisplay = New System.Windows.Forms.ToolStripButton
        Me.tsbTaskShadowDisplay = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbTaskFilterByClass = New System.Windows.Forms.ToolStripButton
        Me.tsbTaskResourceNamesDisplay = New System.Windows.Forms.ToolStripButton
        Me.tsbTaskDisplaySearchCodes = New System.Windows.Forms.ToolStripButton
        Me.tsbTaskDisplayAccountingCost = New System.Windows.Forms.ToolStripButton
        Me.tsLinkView = New System.Windows.Forms.ToolStrip
        Me.tsbDisplayLinksAll = New System.Windows.Forms.ToolStripButton
        Me.tsbDisplayLinksInBand = New System.Windows.Forms.ToolStripButton
        Me.tsbDisplayLinksExitingBand = New System.Windows.Forms.ToolStripButton
        Me.tsbHighlightTaskLinks = New System.Windows.Forms.ToolStripButton
        Me.tsbDisplayLinksFSLimit = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsiDisplayLinksFSLimitNone = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayLinksFSLimit002 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayLinksFSLimit003 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayLinksFSLimit004 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayLinksFSLimit005 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayLinksFSLimit010 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayLinksFSLimit015 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayLinksFSLimit030 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayLinksFSLimit060 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayLinksFSLimit090 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayLinksFSLimit120 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayLinksFSLimit180 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayLinksFSLimit365 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbDisplayLinksHighlightNegFreeSlack = New System.Windows.Forms.ToolStripButton
        Me.tsTaskView = New System.Windows.Forms.ToolStrip
        Me.tsbQuickEditNameOnKeyPress = New System.Windows.Forms.ToolStripButton
        Me.tsbQuickEditNoteOnKeyPress = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbTaskDisplayNumber = New System.Windows.Forms.ToolStripButton
        Me.tsbTaskDisplayActivityID = New System.Windows.Forms.ToolStripButton
        Me.tsbTaskDisplayNames = New System.Windows.Forms.ToolStripButton
        Me.tsbDisplayTaskProgress = New System.Windows.Forms.ToolStripButton
        Me.tsbHideTaskComplete = New System.Windows.Forms.ToolStripButton
        Me.tsbTaskProgressReset = New System.Windows.Forms.ToolStripButton
        Me.tsbTaskHiddenWorkDays = New System.Windows.Forms.ToolStripButton
        Me.tsbMultiLineText = New System.Windows.Forms.ToolStripButton
        Me.tsbTaskResetTextStartPosition = New System.Windows.Forms.ToolStripButton
        Me.tsbTaskResetTextLength = New System.Windows.Forms.ToolStripButton
        Me.tsBands = New System.Windows.Forms.ToolStrip
        Me.tsbBandDisplaySummaryBar = New System.Windows.Forms.ToolStripButton
        Me.tsbBandDisplayLineToParent = New System.Windows.Forms.ToolStripButton
        Me.tsbBandDisplayMaxSubLevel = New System.Windows.Forms.ToolStripSplitButton
        Me.tsbBandDisplayMaxBandSubLevelAll = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbBandDisplayMaxSubLevel1 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbBandDisplayMaxSubLevel2 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbBandDisplayMaxSubLevel3 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbBandDisplayMaxSubLevel4 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbBandDisplayMaxSubLevel5 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbBandDisplayMaxSubLevel6 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbBandDisplayMaxSubLevel7 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbBandDisplayMaxSubLevel8 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbBandDisplayMaxSubLevel9 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbBandDisplayNumbers = New System.Windows.Forms.ToolStripButton
        Me.tsbBandDisplayNames = New System.Windows.Forms.ToolStripButton
        Me.tsbBandDisplayWbsId = New System.Windows.Forms.ToolStripButton
        Me.tsbBandHideComplete = New System.Windows.Forms.ToolStripButton
        Me.tsbDalreliaAllTasks = New System.Windows.Forms.ToolStripButton
        Me.tsbDalreliaBandTasks = New System.Windows.Forms.ToolStripButton
        Me.tsCriticalPath = New System.Windows.Forms.ToolStrip
        Me.tsbEarlyStartFwdPass = New System.Windows.Forms.ToolStripButton
        Me.tsbEarlyStartAccept = New System.Windows.Forms.ToolStripButton
        Me.tsbLateStartBkwdPass = New System.Windows.Forms.ToolStripButton
        Me.tsbLateStartAccept = New System.Windows.Forms.ToolStripButton
        Me.tsbDisplayCriticalTasks = New System.Windows.Forms.ToolStripButton
        Me.txtDisplayNearCritical = New System.Windows.Forms.ToolStripTextBox
        Me.tsbDisplayNearCriticalTasks = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsiDisplayNearCritical01 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayNearCritical02 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayNearCritical03 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayNearCritical04 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayNearCritical05 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayNearCritical06 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayNearCritical07 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayNearCritical08 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayNearCritical09 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayNearCritical10 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayNearCritical15 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayNearCritical20 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiDisplayNearCritical30 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbDisplayTotalFloat = New System.Windows.Forms.ToolStripButton
        Me.tsChartScale.SuspendLayout()
        Me.tsFence.SuspendLayout()
        Me.tsNoteView.SuspendLayout()
        Me.tsTaskPropertiesMove.SuspendLayout()
        Me.tsPrintZones.SuspendLayout()
        Me.tsTaskSnap.SuspendLayout()
        Me.tsChartView.SuspendLayout()
        Me.tsChartRows.SuspendLayout()
        Me.tsTaskFilters.SuspendLayout()
        Me.tsLinkView.SuspendLayout()
        Me.tsTaskView.SuspendLayout()
        Me.tsBands.SuspendLayout()
        Me.tsCriticalPath.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Location = New System.Drawing.Point(340, 493)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 45)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'chkCalendarDisplayItems
        '
        Me.chkCalendarDisplayItems.AutoSize = True
        Me.chkCalendarDisplayItems.Location = New System.Drawing.Point(13, 37)
        Me.chkCalendarDisplayItems.Name = "chkCalendarDisplayItems"
        Me.chkCalendarDisplayItems.Size = New System.Drawing.Size(105, 17)
        Me.chkCalendarDisplayItems.TabIndex = 0
        Me.chkCalendarDisplayItems.Text = "Calendar Display"
        Me.chkCalendarDisplayItems.UseVisualStyleBackColor = True
        '
        'chkScale
        '
        Me.chkScale.AutoSize = True
        Me.chkScale.Location = New System.Drawing.Point(13, 70)
        Me.chkScale.Name = "chkScale"
        Me.chkScale.Size = New System.Drawing.Size(53, 17)
        Me.chkScale.TabIndex = 1
        Me.chkScale.Text = "Scale"
        Me.chkScale.UseVisualStyleBackColor = True
        '
        'tsChartScale
        '
        Me.tsChartScale.Dock = System.Windows.Forms.DockStyle.None
        Me.tsChartScale.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsChartScale.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbScalePlus, Me.tsbScaleMinus, Me.tsbZoomScale, Me.tssScaleSep01, Me.tsbDayScale, Me.tsbWeekScale, Me.tsbMonthScale, Me.tsbQuarterScale, Me.tsbYearScale})
        Me.tsChartScale.Location = New System.Drawing.Point(146, 66)
        Me.tsChartScale.Name = "tsChartScale"
        Me.tsChartScale.Size = New System.Drawing.Size(172, 25)
        Me.tsChartScale.TabIndex = 49
        '
        'tsbScalePlus
        '
        Me.tsbScalePlus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbScalePlus.Image = CType(resources.GetObject("tsbScalePlus.Image"), System.Drawing.Image)
        Me.tsbScalePlus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbScalePlus.Name = "tsbScalePlus"
        Me.tsbScalePlus.Size = New System.Drawing.Size(23, 22)
        Me.tsbScalePlus.Text = "ToolStripButton1"
        Me.tsbScalePlus.ToolTipText = "Scale Zoom In"
        '
        'tsbScaleMinus
        '
        Me.tsbScaleMinus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbScaleMinus.Image = CType(resources.GetObject("tsbScaleMinus.Image"), System.Drawing.Image)
        Me.tsbScaleMinus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbScaleMinus.Name = "tsbScaleMinus"
        Me.tsbScaleMinus.Size = New System.Drawing.Size(23, 22)
        Me.tsbScaleMinus.Text = "ToolStripButton2"
        Me.tsbScaleMinus.ToolTipText = "Scale Zoom Out"
        '
        'tsbZoomScale
        '
        Me.tsbZoomScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbZoomScale.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsiZoomScale500, Me.tsiZoomScale250, Me.tsiZoomScale200, Me.tsiZoomScale175, Me.tsiZoomScale150, Me.tsiZoomScale120, Me.tsiZoomScale110, Me.tsiZoomScale100, Me.tsiZoomScale90, Me.tsiZoomScale80, Me.tsiZoomScale70, Me.tsiZoomScale60, Me.tsiZoomScale50, Me.tsiZoomScale45, Me.tsiZoomScale40, Me.tsiZoomScale35, Me.tsiZoomScale30, Me.tsiZoomScale25, Me.tsiZoomScale20, Me.tsiZoomScale15, Me.tsiZoomScale10, Me.tsiZoomScale5})
        Me.tsbZoomScale.Image = CType(resources.GetObject("tsbZoomScale.Image"), System.Drawing.Image)
        Me.tsbZoomScale.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbZoomScale.Name = "tsbZoomScale"
        Me.tsbZoomScale.Size = New System.Drawing.Size(48, 22)
        Me.tsbZoomScale.Text = "100%"
        Me.tsbZoomScale.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsbZoomScale.ToolTipText = "Select Zoom Scale"
        '
        'tsiZoomScale500
        '
        Me.tsiZoomScale500.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale500.Name = "tsiZoomScale500"
        Me.tsiZoomScale500.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale500.Tag = "5.0"
        Me.tsiZoomScale500.Text = "500%"
        Me.tsiZoomScale500.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale250
        '
        Me.tsiZoomScale250.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale250.Name = "tsiZoomScale250"
        Me.tsiZoomScale250.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale250.Tag = "2.5"
        Me.tsiZoomScale250.Text = "250%"
        Me.tsiZoomScale250.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale200
        '
        Me.tsiZoomScale200.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale200.Name = "tsiZoomScale200"
        Me.tsiZoomScale200.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale200.Tag = "2.0"
        Me.tsiZoomScale200.Text = "200%"
        Me.tsiZoomScale200.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale175
        '
        Me.tsiZoomScale175.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale175.Name = "tsiZoomScale175"
        Me.tsiZoomScale175.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale175.Tag = "1.75"
        Me.tsiZoomScale175.Text = "175%"
        Me.tsiZoomScale175.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale150
        '
        Me.tsiZoomScale150.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale150.Name = "tsiZoomScale150"
        Me.tsiZoomScale150.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale150.Tag = "1.5"
        Me.tsiZoomScale150.Text = "150%"
        Me.tsiZoomScale150.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale120
        '
        Me.tsiZoomScale120.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale120.Name = "tsiZoomScale120"
        Me.tsiZoomScale120.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale120.Tag = "1.2"
        Me.tsiZoomScale120.Text = "120%"
        Me.tsiZoomScale120.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale110
        '
        Me.tsiZoomScale110.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale110.Name = "tsiZoomScale110"
        Me.tsiZoomScale110.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale110.Tag = "1.1"
        Me.tsiZoomScale110.Text = "110%"
        Me.tsiZoomScale110.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale100
        '
        Me.tsiZoomScale100.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale100.Name = "tsiZoomScale100"
        Me.tsiZoomScale100.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale100.Tag = "1.0"
        Me.tsiZoomScale100.Text = "100%"
        Me.tsiZoomScale100.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale90
        '
        Me.tsiZoomScale90.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale90.Name = "tsiZoomScale90"
        Me.tsiZoomScale90.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale90.Tag = "0.9"
        Me.tsiZoomScale90.Text = "90%"
        Me.tsiZoomScale90.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale80
        '
        Me.tsiZoomScale80.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale80.Name = "tsiZoomScale80"
        Me.tsiZoomScale80.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale80.Tag = "0.8"
        Me.tsiZoomScale80.Text = "80%"
        Me.tsiZoomScale80.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale70
        '
        Me.tsiZoomScale70.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale70.Name = "tsiZoomScale70"
        Me.tsiZoomScale70.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale70.Tag = ".70"
        Me.tsiZoomScale70.Text = "70%"
        Me.tsiZoomScale70.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale60
        '
        Me.tsiZoomScale60.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale60.Name = "tsiZoomScale60"
        Me.tsiZoomScale60.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale60.Tag = ".60"
        Me.tsiZoomScale60.Text = "60%"
        Me.tsiZoomScale60.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale50
        '
        Me.tsiZoomScale50.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale50.Name = "tsiZoomScale50"
        Me.tsiZoomScale50.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale50.Tag = ".5"
        Me.tsiZoomScale50.Text = "50%"
        Me.tsiZoomScale50.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale45
        '
        Me.tsiZoomScale45.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale45.Name = "tsiZoomScale45"
        Me.tsiZoomScale45.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale45.Tag = ".45"
        Me.tsiZoomScale45.Text = "45%"
        Me.tsiZoomScale45.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale40
        '
        Me.tsiZoomScale40.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale40.Name = "tsiZoomScale40"
        Me.tsiZoomScale40.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale40.Tag = ".40"
        Me.tsiZoomScale40.Text = "40%"
        Me.tsiZoomScale40.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale35
        '
        Me.tsiZoomScale35.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale35.Name = "tsiZoomScale35"
        Me.tsiZoomScale35.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale35.Tag = ".35"
        Me.tsiZoomScale35.Text = "35%"
        Me.tsiZoomScale35.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale30
        '
        Me.tsiZoomScale30.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale30.Name = "tsiZoomScale30"
        Me.tsiZoomScale30.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale30.Tag = ".30"
        Me.tsiZoomScale30.Text = "30%"
        Me.tsiZoomScale30.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale25
        '
        Me.tsiZoomScale25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale25.Name = "tsiZoomScale25"
        Me.tsiZoomScale25.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale25.Tag = ".25"
        Me.tsiZoomScale25.Text = "25%"
        Me.tsiZoomScale25.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale20
        '
        Me.tsiZoomScale20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale20.Name = "tsiZoomScale20"
        Me.tsiZoomScale20.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale20.Tag = ".2"
        Me.tsiZoomScale20.Text = "20%"
        Me.tsiZoomScale20.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale15
        '
        Me.tsiZoomScale15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale15.Name = "tsiZoomScale15"
        Me.tsiZoomScale15.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale15.Tag = ".15"
        Me.tsiZoomScale15.Text = "15%"
        Me.tsiZoomScale15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiZoomScale15.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale10
        '
        Me.tsiZoomScale10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale10.Name = "tsiZoomScale10"
        Me.tsiZoomScale10.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale10.Tag = ".10"
        Me.tsiZoomScale10.Text = "10%"
        Me.tsiZoomScale10.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsiZoomScale5
        '
        Me.tsiZoomScale5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiZoomScale5.Name = "tsiZoomScale5"
        Me.tsiZoomScale5.Size = New System.Drawing.Size(102, 22)
        Me.tsiZoomScale5.Tag = ".05"
        Me.tsiZoomScale5.Text = "5%"
        Me.tsiZoomScale5.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tssScaleSep01
        '
        Me.tssScaleSep01.Name = "tssScaleSep01"
        Me.tssScaleSep01.Size = New System.Drawing.Size(6, 25)
        '
        'tsbDayScale
        '
        Me.tsbDayScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDayScale.Image = CType(resources.GetObject("tsbDayScale.Image"), System.Drawing.Image)
        Me.tsbDayScale.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDayScale.Name = "tsbDayScale"
        Me.tsbDayScale.Size = New System.Drawing.Size(23, 22)
        Me.tsbDayScale.Text = "ToolStripButton2"
        Me.tsbDayScale.ToolTipText = "Set Scale to Calendar Day Scale"
        Me.tsbDayScale.Visible = False
        '
        'tsbWeekScale
        '
        Me.tsbWeekScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbWeekScale.Image = CType(resources.GetObject("tsbWeekScale.Image"), System.Drawing.Image)
        Me.tsbWeekScale.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbWeekScale.Name = "tsbWeekScale"
        Me.tsbWeekScale.Size = New System.Drawing.Size(23, 22)
        Me.tsbWeekScale.Text = "ToolStripButton2"
        Me.tsbWeekScale.ToolTipText = "Set Scale to Calendar Week Scale"
        Me.tsbWeekScale.Visible = False
        '
        'tsbMonthScale
        '
        Me.tsbMonthScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbMonthScale.Image = CType(resources.GetObject("tsbMonthScale.Image"), System.Drawing.Image)
        Me.tsbMonthScale.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMonthScale.Name = "tsbMonthScale"
        Me.tsbMonthScale.Size = New System.Drawing.Size(23, 22)
        Me.tsbMonthScale.Text = "ToolStripButton2"
        Me.tsbMonthScale.ToolTipText = "Set Scale to Calendar Month Scale"
        '
        'tsbQuarterScale
        '
        Me.tsbQuarterScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbQuarterScale.Image = CType(resources.GetObject("tsbQuarterScale.Image"), System.Drawing.Image)
        Me.tsbQuarterScale.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbQuarterScale.Name = "tsbQuarterScale"
        Me.tsbQuarterScale.Size = New System.Drawing.Size(23, 22)
        Me.tsbQuarterScale.Text = "ToolStripButton2"
        Me.tsbQuarterScale.ToolTipText = "Set Scale to Calendar Quarter Scale"
        '
        'tsbYearScale
        '
        Me.tsbYearScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbYearScale.Image = CType(resources.GetObject("tsbYearScale.Image"), System.Drawing.Image)
        Me.tsbYearScale.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbYearScale.Name = "tsbYearScale"
        Me.tsbYearScale.Size = New System.Drawing.Size(23, 22)
        Me.tsbYearScale.Text = "ToolStripButton2"
        Me.tsbYearScale.ToolTipText = "Set Scale to Calendar Year Scale"
        '
        'tsFence
        '
        Me.tsFence.Dock = System.Windows.Forms.DockStyle.None
        Me.tsFence.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsFence.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbFence, Me.tsbViewPrevious, Me.tsbViewNext, Me.tsbViewDelete, Me.tsbViewFit})
        Me.tsFence.Location = New System.Drawing.Point(146, 99)
        Me.tsFence.Name = "tsFence"
        Me.tsFence.Size = New System.Drawing.Size(118, 25)
        Me.tsFence.TabIndex = 51
        '
        'tsbFence
        '
        Me.tsbFence.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFence.Image = My.Resources.Resources.Fence
        Me.tsbFence.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFence.Name = "tsbFence"
        Me.tsbFence.Size = New System.Drawing.Size(23, 22)
        Me.tsbFence.Text = "ToolStripButton1"
        Me.tsbFence.ToolTipText = "Create New Fence / Erase Existing Fence"
        '
        'tsbViewPrevious
        '
        Me.tsbViewPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbViewPrevious.Image = My.Resources.Resources.ViewPrevious
        Me.tsbViewPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbViewPrevious.Name = "tsbViewPrevious"
        Me.tsbViewPrevious.Size = New System.Drawing.Size(23, 22)
        Me.tsbViewPrevious.Text = "ToolStripButton1"
        Me.tsbViewPrevious.ToolTipText = "Display Previous View"
        '
        'tsbViewNext
        '
        Me.tsbViewNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbViewNext.Image = My.Resources.Resources.ViewNext
        Me.tsbViewNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbViewNext.Name = "tsbViewNext"
        Me.tsbViewNext.Size = New System.Drawing.Size(23, 22)
        Me.tsbViewNext.Text = "ToolStripButton2"
        Me.tsbViewNext.ToolTipText = "Display Next View"
        '
        'tsbViewDelete
        '
        Me.tsbViewDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbViewDelete.Image = My.Resources.Resources.ViewsDelete
        Me.tsbViewDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbViewDelete.Name = "tsbViewDelete"
        Me.tsbViewDelete.Size = New System.Drawing.Size(23, 22)
        Me.tsbViewDelete.Text = "ToolStripButton1"
        Me.tsbViewDelete.ToolTipText = "Delete Saved Views"
        '
        'tsbViewFit
        '
        Me.tsbViewFit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbViewFit.Image = My.Resources.Resources.ViewFit
        Me.tsbViewFit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbViewFit.Name = "tsbViewFit"
        Me.tsbViewFit.Size = New System.Drawing.Size(23, 22)
        Me.tsbViewFit.Text = "ToolStripButton1"
        Me.tsbViewFit.ToolTipText = "Fit All Bands and Tasks into View"
        '
        'chkFence
        '
        Me.chkFence.AutoSize = True
        Me.chkFence.Location = New System.Drawing.Point(13, 103)
        Me.chkFence.Name = "chkFence"
        Me.chkFence.Size = New System.Drawing.Size(56, 17)
        Me.chkFence.TabIndex = 52
        Me.chkFence.Text = "Fence"
        Me.chkFence.UseVisualStyleBackColor = True
        '
        'chkChartRows
        '
        Me.chkChartRows.AutoSize = True
        Me.chkChartRows.Location = New System.Drawing.Point(13, 136)
        Me.chkChartRows.Name = "chkChartRows"
        Me.chkChartRows.Size = New System.Drawing.Size(81, 17)
        Me.chkChartRows.TabIndex = 53
        Me.chkChartRows.Text = "Chart Rows"
        Me.chkChartRows.UseVisualStyleBackColor = True
        '
        'chkActivities
        '
        Me.chkActivities.AutoSize = True
        Me.chkActivities.Location = New System.Drawing.Point(13, 202)
        Me.chkActivities.Name = "chkActivities"
        Me.chkActivities.Size = New System.Drawing.Size(97, 17)
        Me.chkActivities.TabIndex = 58
        Me.chkActivities.Text = "Activity Display"
        Me.chkActivities.UseVisualStyleBackColor = True
        '
        'chkLinks
        '
        Me.chkLinks.AutoSize = True
        Me.chkLinks.Location = New System.Drawing.Point(13, 301)
        Me.chkLinks.Name = "chkLinks"
        Me.chkLinks.Size = New System.Drawing.Size(121, 17)
        Me.chkLinks.TabIndex = 60
        Me.chkLinks.Text = "Relationship Display"
        Me.chkLinks.UseVisualStyleBackColor = True
        '
        'tsNoteView
        '
        Me.tsNoteView.Dock = System.Windows.Forms.DockStyle.None
        Me.tsNoteView.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsNoteView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNotesDisplayAll, Me.tsbNotesChartDisplay, Me.tsbNotesBandDisplay, Me.tsbNotesTaskDisplay})
        Me.tsNoteView.Location = New System.Drawing.Point(146, 330)
        Me.tsNoteView.Name = "tsNoteView"
        Me.tsNoteView.Size = New System.Drawing.Size(95, 25)
        Me.tsNoteView.TabIndex = 61
        '
        'tsbNotesDisplayAll
        '
        Me.tsbNotesDisplayAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNotesDisplayAll.Image = CType(resources.GetObject("tsbNotesDisplayAll.Image"), System.Drawing.Image)
        Me.tsbNotesDisplayAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNotesDisplayAll.Name = "tsbNotesDisplayAll"
        Me.tsbNotesDisplayAll.Size = New System.Drawing.Size(23, 22)
        Me.tsbNotesDisplayAll.Text = "ToolStripButton1"
        Me.tsbNotesDisplayAll.ToolTipText = "Show / Hide All Notes"
        '
        'tsbNotesChartDisplay
        '
        Me.tsbNotesChartDisplay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNotesChartDisplay.Image = CType(resources.GetObject("tsbNotesChartDisplay.Image"), System.Drawing.Image)
        Me.tsbNotesChartDisplay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNotesChartDisplay.Name = "tsbNotesChartDisplay"
        Me.tsbNotesChartDisplay.Size = New System.Drawing.Size(23, 22)
        Me.tsbNotesChartDisplay.Text = "ToolStripButton1"
        Me.tsbNotesChartDisplay.ToolTipText = "Display / Hide Chart Notes"
        '
        'tsbNotesBandDisplay
        '
        Me.tsbNotesBandDisplay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNotesBandDisplay.Image = CType(resources.GetObject("tsbNotesBandDisplay.Image"), System.Drawing.Image)
        Me.tsbNotesBandDisplay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNotesBandDisplay.Name = "tsbNotesBandDisplay"
        Me.tsbNotesBandDisplay.Size = New System.Drawing.Size(23, 22)
        Me.tsbNotesBandDisplay.Text = "ToolStripButton1"
        Me.tsbNotesBandDisplay.ToolTipText = "Display / Hide Band Notes"
        '
        'tsbNotesTaskDisplay
        '
        Me.tsbNotesTaskDisplay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNotesTaskDisplay.Image = CType(resources.GetObject("tsbNotesTaskDisplay.Image"), System.Drawing.Image)
        Me.tsbNotesTaskDisplay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNotesTaskDisplay.Name = "tsbNotesTaskDisplay"
        Me.tsbNotesTaskDisplay.Size = New System.Drawing.Size(23, 22)
        Me.tsbNotesTaskDisplay.Text = "ToolStripButton1"
        Me.tsbNotesTaskDisplay.ToolTipText = "Display / Hide Activity Notes"
        '
        'chkNotes
        '
        Me.chkNotes.AutoSize = True
        Me.chkNotes.Location = New System.Drawing.Point(13, 334)
        Me.chkNotes.Name = "chkNotes"
        Me.chkNotes.Size = New System.Drawing.Size(91, 17)
        Me.chkNotes.TabIndex = 62
        Me.chkNotes.Text = "Notes Display"
        Me.chkNotes.UseVisualStyleBackColor = True
        '
        'chkActivityFilters
        '
        Me.chkActivityFilters.AutoSize = True
        Me.chkActivityFilters.Location = New System.Drawing.Point(13, 268)
        Me.chkActivityFilters.Name = "chkActivityFilters"
        Me.chkActivityFilters.Size = New System.Drawing.Size(90, 17)
        Me.chkActivityFilters.TabIndex = 64
        Me.chkActivityFilters.Text = "Activity Filters"
        Me.chkActivityFilters.UseVisualStyleBackColor = True
        '
        'chkCriticalPath
        '
        Me.chkCriticalPath.AutoSize = True
        Me.chkCriticalPath.Location = New System.Drawing.Point(13, 367)
        Me.chkCriticalPath.Name = "chkCriticalPath"
        Me.chkCriticalPath.Size = New System.Drawing.Size(82, 17)
        Me.chkCriticalPath.TabIndex = 66
        Me.chkCriticalPath.Text = "Critical Path"
        Me.chkCriticalPath.UseVisualStyleBackColor = True
        '
        'tsTaskPropertiesMove
        '
        Me.tsTaskPropertiesMove.Dock = System.Windows.Forms.DockStyle.None
        Me.tsTaskPropertiesMove.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsTaskPropertiesMove.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbLock, Me.tsbLockDay, Me.tsbLockRow, Me.ToolStripSeparator43, Me.tsbMaintainPredIntegrity, Me.tsbMaintainSuccIntegrity, Me.tsbForcePredIntegrity, Me.tsbForceSuccIntegrity, Me.ToolStripSeparator14, Me.tsbClearImpactedTasks, Me.tsbAllowStartedTaskMove, Me.tsbOnTaskMoveKeepDuration})
        Me.tsTaskPropertiesMove.Location = New System.Drawing.Point(146, 231)
        Me.tsTaskPropertiesMove.Name = "tsTaskPropertiesMove"
        Me.tsTaskPropertiesMove.Size = New System.Drawing.Size(245, 25)
        Me.tsTaskPropertiesMove.TabIndex = 67
        '
        'tsbLock
        '
        Me.tsbLock.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLock.Image = My.Resources.Resources.ProtectFormHS
        Me.tsbLock.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLock.Name = "tsbLock"
        Me.tsbLock.Size = New System.Drawing.Size(23, 22)
        Me.tsbLock.ToolTipText = "Toggle the 'Lock In Place' for Selected Activities or Bands"
        '
        'tsbLockDay
        '
        Me.tsbLockDay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLockDay.Image = CType(resources.GetObject("tsbLockDay.Image"), System.Drawing.Image)
        Me.tsbLockDay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLockDay.Name = "tsbLockDay"
        Me.tsbLockDay.Size = New System.Drawing.Size(23, 22)
        Me.tsbLockDay.Text = "ToolStripButton1"
        Me.tsbLockDay.ToolTipText = "Day Lock prevents movements to other days"
        '
        'tsbLockRow
        '
        Me.tsbLockRow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLockRow.Image = CType(resources.GetObject("tsbLockRow.Image"), System.Drawing.Image)
        Me.tsbLockRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLockRow.Name = "tsbLockRow"
        Me.tsbLockRow.Size = New System.Drawing.Size(23, 22)
        Me.tsbLockRow.Text = "ToolStripButton1"
        Me.tsbLockRow.ToolTipText = "Row Lock prevents movements to other rows"
        '
        'ToolStripSeparator43
        '
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        Me.ToolStripSeparator43.Size = New System.Drawing.Size(6, 25)
        '
        'tsbMaintainPredIntegrity
        '
        Me.tsbMaintainPredIntegrity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbMaintainPredIntegrity.Image = CType(resources.GetObject("tsbMaintainPredIntegrity.Image"), System.Drawing.Image)
        Me.tsbMaintainPredIntegrity.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMaintainPredIntegrity.Name = "tsbMaintainPredIntegrity"
        Me.tsbMaintainPredIntegrity.Size = New System.Drawing.Size(23, 22)
        Me.tsbMaintainPredIntegrity.ToolTipText = "Maintain Predecessor Integirty on Activity Move"
        '
        'tsbMaintainSuccIntegrity
        '
        Me.tsbMaintainSuccIntegrity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbMaintainSuccIntegrity.Image = CType(resources.GetObject("tsbMaintainSuccIntegrity.Image"), System.Drawing.Image)
        Me.tsbMaintainSuccIntegrity.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMaintainSuccIntegrity.Name = "tsbMaintainSuccIntegrity"
        Me.tsbMaintainSuccIntegrity.Size = New System.Drawing.Size(23, 22)
        Me.tsbMaintainSuccIntegrity.Text = "Maintain Successor Integrity on Activity Move"
        '
        'tsbForcePredIntegrity
        '
        Me.tsbForcePredIntegrity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbForcePredIntegrity.Image = CType(resources.GetObject("tsbForcePredIntegrity.Image"), System.Drawing.Image)
        Me.tsbForcePredIntegrity.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbForcePredIntegrity.Name = "tsbForcePredIntegrity"
        Me.tsbForcePredIntegrity.Size = New System.Drawing.Size(23, 22)
        Me.tsbForcePredIntegrity.Text = "ToolStripButton1"
        Me.tsbForcePredIntegrity.ToolTipText = "Enforce Predecessor Integrity Now"
        '
        'tsbForceSuccIntegrity
        '
        Me.tsbForceSuccIntegrity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbForceSuccIntegrity.Image = CType(resources.GetObject("tsbForceSuccIntegrity.Image"), System.Drawing.Image)
        Me.tsbForceSuccIntegrity.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbForceSuccIntegrity.Name = "tsbForceSuccIntegrity"
        Me.tsbForceSuccIntegrity.Size = New System.Drawing.Size(23, 22)
        Me.tsbForceSuccIntegrity.Text = "ToolStripButton1"
        Me.tsbForceSuccIntegrity.ToolTipText = "Enforce Successor Integrity Now"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'tsbClearImpactedTasks
        '
        Me.tsbClearImpactedTasks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClearImpactedTasks.Image = My.Resources.Resources.ImpactedTasksClear
        Me.tsbClearImpactedTasks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClearImpactedTasks.Name = "tsbClearImpactedTasks"
        Me.tsbClearImpactedTasks.Size = New System.Drawing.Size(23, 22)
        Me.tsbClearImpactedTasks.Text = "Clear Impacted Activities Display (when an Activity is moved from a predecessor o" & _
            "r successor relation)"
        Me.tsbClearImpactedTasks.ToolTipText = "Clear Impacted Activities"
        '
        'tsbAllowStartedTaskMove
        '
        Me.tsbAllowStartedTaskMove.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAllowStartedTaskMove.Image = My.Resources.Resources.AllowStartedTaskMove
        Me.tsbAllowStartedTaskMove.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAllowStartedTaskMove.Name = "tsbAllowStartedTaskMove"
        Me.tsbAllowStartedTaskMove.Size = New System.Drawing.Size(23, 22)
        Me.tsbAllowStartedTaskMove.ToolTipText = "Allow an Activity that has been started to be moved"
        '
        'tsbOnTaskMoveKeepDuration
        '
        Me.tsbOnTaskMoveKeepDuration.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOnTaskMoveKeepDuration.Image = My.Resources.Resources.OnTaskMoveMaintainDuration
        Me.tsbOnTaskMoveKeepDuration.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOnTaskMoveKeepDuration.Name = "tsbOnTaskMoveKeepDuration"
        Me.tsbOnTaskMoveKeepDuration.Size = New System.Drawing.Size(23, 22)
        Me.tsbOnTaskMoveKeepDuration.ToolTipText = "When an Activity is Moved, Keep Work Duration Constant by Changing Activity Finis" & _
            "h Date to Account for Non-Workdays"
        '
        'chkActivityMovement
        '
        Me.chkActivityMovement.AutoSize = True
        Me.chkActivityMovement.Location = New System.Drawing.Point(13, 235)
        Me.chkActivityMovement.Name = "chkActivityMovement"
        Me.chkActivityMovement.Size = New System.Drawing.Size(113, 17)
        Me.chkActivityMovement.TabIndex = 68
        Me.chkActivityMovement.Text = "Activity Movement"
        Me.chkActivityMovement.UseVisualStyleBackColor = True
        '
        'tsPrintZones
        '
        Me.tsPrintZones.Dock = System.Windows.Forms.DockStyle.None
        Me.tsPrintZones.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsPrintZones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbPrintZoneNew, Me.tsbPrintZoneHide})
        Me.tsPrintZones.Location = New System.Drawing.Point(146, 396)
        Me.tsPrintZones.Name = "tsPrintZones"
        Me.tsPrintZones.Size = New System.Drawing.Size(49, 25)
        Me.tsPrintZones.TabIndex = 69
        '
        'tsbPrintZoneNew
        '
        Me.tsbPrintZoneNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrintZoneNew.Image = CType(resources.GetObject("tsbPrintZoneNew.Image"), System.Drawing.Image)
        Me.tsbPrintZoneNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintZoneNew.Name = "tsbPrintZoneNew"
        Me.tsbPrintZoneNew.Size = New System.Drawing.Size(23, 22)
        Me.tsbPrintZoneNew.Text = "ToolStripButton1"
        Me.tsbPrintZoneNew.ToolTipText = "Create a new Print Zone"
        '
        'tsbPrintZoneHide
        '
        Me.tsbPrintZoneHide.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrintZoneHide.Image = CType(resources.GetObject("tsbPrintZoneHide.Image"), System.Drawing.Image)
        Me.tsbPrintZoneHide.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintZoneHide.Name = "tsbPrintZoneHide"
        Me.tsbPrintZoneHide.Size = New System.Drawing.Size(23, 22)
        Me.tsbPrintZoneHide.Text = "ToolStripButton1"
        Me.tsbPrintZoneHide.ToolTipText = "Hide / Show Print Zones"
        '
        'chkPrint
        '
        Me.chkPrint.AutoSize = True
        Me.chkPrint.Location = New System.Drawing.Point(13, 400)
        Me.chkPrint.Name = "chkPrint"
        Me.chkPrint.Size = New System.Drawing.Size(47, 17)
        Me.chkPrint.TabIndex = 70
        Me.chkPrint.Text = "Print"
        Me.chkPrint.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 20)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "Visible"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(146, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 20)
        Me.Label2.TabIndex = 72
        Me.Label2.Text = "Toolbar"
        '
        'btnLoadSettings
        '
        Me.btnLoadSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoadSettings.Location = New System.Drawing.Point(138, 493)
        Me.btnLoadSettings.Name = "btnLoadSettings"
        Me.btnLoadSettings.Size = New System.Drawing.Size(75, 45)
        Me.btnLoadSettings.TabIndex = 121
        Me.btnLoadSettings.Text = "Load Settings"
        Me.btnLoadSettings.UseVisualStyleBackColor = True
        '
        'btnSaveSettings
        '
        Me.btnSaveSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveSettings.Location = New System.Drawing.Point(37, 493)
        Me.btnSaveSettings.Name = "btnSaveSettings"
        Me.btnSaveSettings.Size = New System.Drawing.Size(75, 45)
        Me.btnSaveSettings.TabIndex = 122
        Me.btnSaveSettings.Text = "Save Settings"
        Me.btnSaveSettings.UseVisualStyleBackColor = True
        '
        'chkMiscellaneous
        '
        Me.chkMiscellaneous.AutoSize = True
        Me.chkMiscellaneous.Location = New System.Drawing.Point(13, 433)
        Me.chkMiscellaneous.Name = "chkMiscellaneous"
        Me.chkMiscellaneous.Size = New System.Drawing.Size(93, 17)
        Me.chkMiscellaneous.TabIndex = 123
        Me.chkMiscellaneous.Text = "Miscellaneous"
        Me.chkMiscellaneous.UseVisualStyleBackColor = True
        '
        'tsTaskSnap
        '
        Me.tsTaskSnap.Dock = System.Windows.Forms.DockStyle.None
        Me.tsTaskSnap.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsTaskSnap.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSnapsWorkdays, Me.tsbSnaps})
        Me.tsTaskSnap.Location = New System.Drawing.Point(146, 429)
        Me.tsTaskSnap.Name = "tsTaskSnap"
        Me.tsTaskSnap.Size = New System.Drawing.Size(58, 25)
        Me.tsTaskSnap.TabIndex = 124
        '
        'tsbSnapsWorkdays
        '
        Me.tsbSnapsWorkdays.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSnapsWorkdays.Image = My.Resources.Resources.NoStartFinishOnNonWorkday
        Me.tsbSnapsWorkdays.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSnapsWorkdays.Name = "tsbSnapsWorkdays"
        Me.tsbSnapsWorkdays.Size = New System.Drawing.Size(23, 22)
        Me.tsbSnapsWorkdays.Text = "ToolStripButton1"
        Me.tsbSnapsWorkdays.ToolTipText = "Prevent Calendar Span Activities from Start or Finish on Non-Working Days"
        '
        'tsbSnaps
        '
        Me.tsbSnaps.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSnaps.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSnapsYear, Me.tsbSnapsQuarter, Me.tsbSnapsMonth, Me.tsbSnapsWeek, Me.tsbSnapsDay, Me.tsbSnapsHour, Me.tsbSnapsMinute, Me.tsbSnapsSecond})
        Me.tsbSnaps.Image = My.Resources.Resources.SnapToDay
        Me.tsbSnaps.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSnaps.Name = "tsbSnaps"
        Me.tsbSnaps.Size = New System.Drawing.Size(32, 22)
        Me.tsbSnaps.Text = "ToolStripSplitButton1"
        Me.tsbSnaps.ToolTipText = "Force Activities Start or Finish to Snap to Time Unit"
        '
        'tsbSnapsYear
        '
        Me.tsbSnapsYear.Image = My.Resources.Resources.SnapToYear
        Me.tsbSnapsYear.Name = "tsbSnapsYear"
        Me.tsbSnapsYear.Size = New System.Drawing.Size(143, 22)
        Me.tsbSnapsYear.Text = "Year Snap"
        Me.tsbSnapsYear.ToolTipText = "Snap Activities to the Nearest Year Boundary"
        '
        'tsbSnapsQuarter
        '
        Me.tsbSnapsQuarter.Image = My.Resources.Resources.SnapToQuarter
        Me.tsbSnapsQuarter.Name = "tsbSnapsQuarter"
        Me.tsbSnapsQuarter.Size = New System.Drawing.Size(143, 22)
        Me.tsbSnapsQuarter.Text = "Quarter Snap"
        Me.tsbSnapsQuarter.ToolTipText = "Snap Activities to the Nearest Quarter Boundary"
        '
        'tsbSnapsMonth
        '
        Me.tsbSnapsMonth.Image = My.Resources.Resources.SnapToMonth
        Me.tsbSnapsMonth.Name = "tsbSnapsMonth"
        Me.tsbSnapsMonth.Size = New System.Drawing.Size(143, 22)
        Me.tsbSnapsMonth.Text = "Month Snap"
        Me.tsbSnapsMonth.ToolTipText = "Snap Activities to the Nearest Month Boundary"
        '
        'tsbSnapsWeek
        '
        Me.tsbSnapsWeek.Image = My.Resources.Resources.SnapToWeek
        Me.tsbSnapsWeek.Name = "tsbSnapsWeek"
        Me.tsbSnapsWeek.Size = New System.Drawing.Size(143, 22)
        Me.tsbSnapsWeek.Text = "Week Snap"
        Me.tsbSnapsWeek.ToolTipText = "Snap Activities to the Nearest Week Boundary"
        '
        'tsbSnapsDay
        '
        Me.tsbSnapsDay.Image = My.Resources.Resources.SnapToDay
        Me.tsbSnapsDay.Name = "tsbSnapsDay"
        Me.tsbSnapsDay.Size = New System.Drawing.Size(143, 22)
        Me.tsbSnapsDay.Text = "Day Snap"
        Me.tsbSnapsDay.ToolTipText = "Snap Activities to the Nearest Day Boundary"
        '
        'tsbSnapsHour
        '
        Me.tsbSnapsHour.Image = My.Resources.Resources.SnapToHour
        Me.tsbSnapsHour.Name = "tsbSnapsHour"
        Me.tsbSnapsHour.Size = New System.Drawing.Size(143, 22)
        Me.tsbSnapsHour.Text = "Hour Snap"
        Me.tsbSnapsHour.ToolTipText = "Snap Activities to the Nearest Hour Boundary"
        '
        'tsbSnapsMinute
        '
        Me.tsbSnapsMinute.Image = My.Resources.Resources.SnapToMinute
        Me.tsbSnapsMinute.Name = "tsbSnapsMinute"
        Me.tsbSnapsMinute.Size = New System.Drawing.Size(143, 22)
        Me.tsbSnapsMinute.Text = "Minute Snap"
        Me.tsbSnapsMinute.ToolTipText = "Snap Activities to the Nearest Minute Boundary"
        '
        'tsbSnapsSecond
        '
        Me.tsbSnapsSecond.Image = My.Resources.Resources.SnapToSecond
        Me.tsbSnapsSecond.Name = "tsbSnapsSecond"
        Me.tsbSnapsSecond.Size = New System.Drawing.Size(143, 22)
        Me.tsbSnapsSecond.Text = "Second Snap"
        Me.tsbSnapsSecond.ToolTipText = "Snap Activities to the Nearest Second Boundary"
        '
        'btnResetSettings
        '
        Me.btnResetSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResetSettings.Location = New System.Drawing.Point(215, 493)
        Me.btnResetSettings.Name = "btnResetSettings"
        Me.btnResetSettings.Size = New System.Drawing.Size(75, 45)
        Me.btnResetSettings.TabIndex = 125
        Me.btnResetSettings.Text = "Reset Settings"
        Me.btnResetSettings.UseVisualStyleBackColor = True
        '
        'chkBandDisplay
        '
        Me.chkBandDisplay.AutoSize = True
        Me.chkBandDisplay.Location = New System.Drawing.Point(13, 169)
        Me.chkBandDisplay.Name = "chkBandDisplay"
        Me.chkBandDisplay.Size = New System.Drawing.Size(88, 17)
        Me.chkBandDisplay.TabIndex = 127
        Me.chkBandDisplay.Text = "Band Display"
        Me.chkBandDisplay.UseVisualStyleBackColor = True
        '
        'tsChartView
        '
        Me.tsChartView.AllowItemReorder = True
        Me.tsChartView.Dock = System.Windows.Forms.DockStyle.None
        Me.tsChartView.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsChartView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNoSaturday, Me.tsbNoSunday, Me.tsbNoHoliday, Me.ToolStripSeparator13, Me.tsbNoWorkVertHatch, Me.tsbDrawDayLines, Me.tsbDrawWeekLines, Me.tsbDrawMonthLines, Me.tsbDrawQuarterLines, Me.tsbDrawYearLines, Me.ToolStripSeparator22})
        Me.tsChartView.Location = New System.Drawing.Point(146, 33)
        Me.tsChartView.Name = "tsChartView"
        Me.tsChartView.Size = New System.Drawing.Size(222, 25)
        Me.tsChartView.TabIndex = 128
        Me.tsChartView.Text = "ToolStrip1"
        '
        'tsbNoSaturday
        '
        Me.tsbNoSaturday.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNoSaturday.Image = My.Resources.Resources.HideSaturdays2
        Me.tsbNoSaturday.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNoSaturday.Name = "tsbNoSaturday"
        Me.tsbNoSaturday.Size = New System.Drawing.Size(23, 22)
        Me.tsbNoSaturday.Text = "ToolStripButton2"
        Me.tsbNoSaturday.ToolTipText = "Do Not Display Non-Working Saturdays"
        '
        'tsbNoSunday
        '
        Me.tsbNoSunday.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNoSunday.Image = CType(resources.GetObject("tsbNoSunday.Image"), System.Drawing.Image)
        Me.tsbNoSunday.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNoSunday.Name = "tsbNoSunday"
        Me.tsbNoSunday.Size = New System.Drawing.Size(23, 22)
        Me.tsbNoSunday.Text = "ToolStripButton3"
        Me.tsbNoSunday.ToolTipText = "Do Not Display Non-Working Sundays"
        '
        'tsbNoHoliday
        '
        Me.tsbNoHoliday.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNoHoliday.Image = CType(resources.GetObject("tsbNoHoliday.Image"), System.Drawing.Image)
        Me.tsbNoHoliday.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNoHoliday.Name = "tsbNoHoliday"
        Me.tsbNoHoliday.Size = New System.Drawing.Size(23, 22)
        Me.tsbNoHoliday.Text = "ToolStripButton4"
        Me.tsbNoHoliday.ToolTipText = "Do Not Display Non-Working Holidays"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'tsbNoWorkVertHatch
        '
        Me.tsbNoWorkVertHatch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNoWorkVertHatch.Image = CType(resources.GetObject("tsbNoWorkVertHatch.Image"), System.Drawing.Image)
        Me.tsbNoWorkVertHatch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNoWorkVertHatch.Name = "tsbNoWorkVertHatch"
        Me.tsbNoWorkVertHatch.Size = New System.Drawing.Size(23, 22)
        Me.tsbNoWorkVertHatch.Text = "ToolStripButton5"
        Me.tsbNoWorkVertHatch.ToolTipText = "Display Vertical Hatch for Non-Work Days"
        '
        'tsbDrawDayLines
        '
        Me.tsbDrawDayLines.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDrawDayLines.Image = CType(resources.GetObject("tsbDrawDayLines.Image"), System.Drawing.Image)
        Me.tsbDrawDayLines.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDrawDayLines.Name = "tsbDrawDayLines"
        Me.tsbDrawDayLines.Size = New System.Drawing.Size(23, 22)
        Me.tsbDrawDayLines.Text = "ToolStripButton1"
        Me.tsbDrawDayLines.ToolTipText = "Display Vertical Day Lines"
        '
        'tsbDrawWeekLines
        '
        Me.tsbDrawWeekLines.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDrawWeekLines.Image = CType(resources.GetObject("tsbDrawWeekLines.Image"), System.Drawing.Image)
        Me.tsbDrawWeekLines.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDrawWeekLines.Name = "tsbDrawWeekLines"
        Me.tsbDrawWeekLines.Size = New System.Drawing.Size(23, 22)
        Me.tsbDrawWeekLines.Text = "ToolStripButton1"
        Me.tsbDrawWeekLines.ToolTipText = "Display Vertical Week Lines"
        '
        'tsbDrawMonthLines
        '
        Me.tsbDrawMonthLines.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDrawMonthLines.Image = CType(resources.GetObject("tsbDrawMonthLines.Image"), System.Drawing.Image)
        Me.tsbDrawMonthLines.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDrawMonthLines.Name = "tsbDrawMonthLines"
        Me.tsbDrawMonthLines.Size = New System.Drawing.Size(23, 22)
        Me.tsbDrawMonthLines.Text = "ToolStripButton2"
        Me.tsbDrawMonthLines.ToolTipText = "Display Vertical Month Lines"
        '
        'tsbDrawQuarterLines
        '
        Me.tsbDrawQuarterLines.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDrawQuarterLines.Image = CType(resources.GetObject("tsbDrawQuarterLines.Image"), System.Drawing.Image)
        Me.tsbDrawQuarterLines.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDrawQuarterLines.Name = "tsbDrawQuarterLines"
        Me.tsbDrawQuarterLines.Size = New System.Drawing.Size(23, 22)
        Me.tsbDrawQuarterLines.Text = "ToolStripButton3"
        Me.tsbDrawQuarterLines.ToolTipText = "Display Vertical Quarter Lines"
        '
        'tsbDrawYearLines
        '
        Me.tsbDrawYearLines.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDrawYearLines.Image = CType(resources.GetObject("tsbDrawYearLines.Image"), System.Drawing.Image)
        Me.tsbDrawYearLines.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDrawYearLines.Name = "tsbDrawYearLines"
        Me.tsbDrawYearLines.Size = New System.Drawing.Size(23, 22)
        Me.tsbDrawYearLines.Text = "ToolStripButton4"
        Me.tsbDrawYearLines.ToolTipText = "Display Vertical Year Lines"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 25)
        '
        'tsChartRows
        '
        Me.tsChartRows.AllowItemReorder = True
        Me.tsChartRows.Dock = System.Windows.Forms.DockStyle.None
        Me.tsChartRows.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsChartRows.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbChartRowBackgroundStripes, Me.tsbDisplayBandRowNumbers, Me.tsbDisplayBandNamesOnRows, Me.tsbBandSummaryTaskBackground, Me.tsbDrawMarkerLineAnchorLines, Me.ToolStripSeparator41, Me.tsbChartRowsAdd})
        Me.tsChartRows.Location = New System.Drawing.Point(146, 132)
        Me.tsChartRows.Name = "tsChartRows"
        Me.tsChartRows.Size = New System.Drawing.Size(147, 25)
        Me.tsChartRows.TabIndex = 129
        '
        'tsbChartRowBackgroundStripes
        '
        Me.tsbChartRowBackgroundStripes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbChartRowBackgroundStripes.Image = CType(resources.GetObject("tsbChartRowBackgroundStripes.Image"), System.Drawing.Image)
        Me.tsbChartRowBackgroundStripes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbChartRowBackgroundStripes.Name = "tsbChartRowBackgroundStripes"
        Me.tsbChartRowBackgroundStripes.Size = New System.Drawing.Size(23, 22)
        Me.tsbChartRowBackgroundStripes.Text = "ToolStripButton1"
        Me.tsbChartRowBackgroundStripes.ToolTipText = "Display Chart Row Background Stripes"
        '
        'tsbDisplayBandRowNumbers
        '
        Me.tsbDisplayBandRowNumbers.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayBandRowNumbers.Image = My.Resources.Resources.DisplayChartRowNumbers
        Me.tsbDisplayBandRowNumbers.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayBandRowNumbers.Name = "tsbDisplayBandRowNumbers"
        Me.tsbDisplayBandRowNumbers.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayBandRowNumbers.Text = "ToolStripButton1"
        Me.tsbDisplayBandRowNumbers.ToolTipText = "Display Row Numbers"
        '
        'tsbDisplayBandNamesOnRows
        '
        Me.tsbDisplayBandNamesOnRows.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayBandNamesOnRows.Image = CType(resources.GetObject("tsbDisplayBandNamesOnRows.Image"), System.Drawing.Image)
        Me.tsbDisplayBandNamesOnRows.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayBandNamesOnRows.Name = "tsbDisplayBandNamesOnRows"
        Me.tsbDisplayBandNamesOnRows.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayBandNamesOnRows.Text = "ToolStripButton1"
        Me.tsbDisplayBandNamesOnRows.ToolTipText = "Display Band Names on Rows"
        '
        'tsbBandSummaryTaskBackground
        '
        Me.tsbBandSummaryTaskBackground.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandSummaryTaskBackground.Image = CType(resources.GetObject("tsbBandSummaryTaskBackground.Image"), System.Drawing.Image)
        Me.tsbBandSummaryTaskBackground.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandSummaryTaskBackground.Name = "tsbBandSummaryTaskBackground"
        Me.tsbBandSummaryTaskBackground.Size = New System.Drawing.Size(23, 22)
        Me.tsbBandSummaryTaskBackground.Text = "ToolStripButton1"
        Me.tsbBandSummaryTaskBackground.ToolTipText = "Display of Band Summary Background Color"
        '
        'tsbDrawMarkerLineAnchorLines
        '
        Me.tsbDrawMarkerLineAnchorLines.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDrawMarkerLineAnchorLines.Image = CType(resources.GetObject("tsbDrawMarkerLineAnchorLines.Image"), System.Drawing.Image)
        Me.tsbDrawMarkerLineAnchorLines.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDrawMarkerLineAnchorLines.Name = "tsbDrawMarkerLineAnchorLines"
        Me.tsbDrawMarkerLineAnchorLines.Size = New System.Drawing.Size(23, 22)
        Me.tsbDrawMarkerLineAnchorLines.Text = "Display Anchor Lines for Project Start Line, Finish Line, and Update Line"
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(6, 25)
        '
        'tsbChartRowsAdd
        '
        Me.tsbChartRowsAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbChartRowsAdd.Image = My.Resources.Resources.AddBandRows
        Me.tsbChartRowsAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbChartRowsAdd.Name = "tsbChartRowsAdd"
        Me.tsbChartRowsAdd.Size = New System.Drawing.Size(23, 22)
        Me.tsbChartRowsAdd.Text = "ToolStripButton1"
        Me.tsbChartRowsAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsbChartRowsAdd.ToolTipText = "Add 5 Rows to Bottom of Chart"
        '
        'tsTaskFilters
        '
        Me.tsTaskFilters.AllowItemReorder = True
        Me.tsTaskFilters.Dock = System.Windows.Forms.DockStyle.None
        Me.tsTaskFilters.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsTaskFilters.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbTasksWithNoPreds, Me.tsbTasksWithNoSuccs, Me.tsbTasksModifiedDisplay, Me.tsbTaskShadowDisplay, Me.ToolStripSeparator15, Me.tsbTaskFilterByClass, Me.tsbTaskResourceNamesDisplay, Me.tsbTaskDisplaySearchCodes, Me.tsbTaskDisplayAccountingCost})
        Me.tsTaskFilters.Location = New System.Drawing.Point(146, 264)
        Me.tsTaskFilters.Name = "tsTaskFilters"
        Me.tsTaskFilters.Size = New System.Drawing.Size(193, 25)
        Me.tsTaskFilters.TabIndex = 130
        '
        'tsbTasksWithNoPreds
        '
        Me.tsbTasksWithNoPreds.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTasksWithNoPreds.Image = CType(resources.GetObject("tsbTasksWithNoPreds.Image"), System.Drawing.Image)
        Me.tsbTasksWithNoPreds.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTasksWithNoPreds.Name = "tsbTasksWithNoPreds"
        Me.tsbTasksWithNoPreds.Size = New System.Drawing.Size(23, 22)
        Me.tsbTasksWithNoPreds.Text = "ToolStripButton1"
        Me.tsbTasksWithNoPreds.ToolTipText = "Highlight Activities with No Predecessors"
        '
        'tsbTasksWithNoSuccs
        '
        Me.tsbTasksWithNoSuccs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTasksWithNoSuccs.Image = CType(resources.GetObject("tsbTasksWithNoSuccs.Image"), System.Drawing.Image)
        Me.tsbTasksWithNoSuccs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTasksWithNoSuccs.Name = "tsbTasksWithNoSuccs"
        Me.tsbTasksWithNoSuccs.Size = New System.Drawing.Size(23, 22)
        Me.tsbTasksWithNoSuccs.Text = "ToolStripButton1"
        Me.tsbTasksWithNoSuccs.ToolTipText = "Highlight Activities with No Successors"
        '
        'tsbTasksModifiedDisplay
        '
        Me.tsbTasksModifiedDisplay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTasksModifiedDisplay.Image = CType(resources.GetObject("tsbTasksModifiedDisplay.Image"), System.Drawing.Image)
        Me.tsbTasksModifiedDisplay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTasksModifiedDisplay.Name = "tsbTasksModifiedDisplay"
        Me.tsbTasksModifiedDisplay.Size = New System.Drawing.Size(23, 22)
        Me.tsbTasksModifiedDisplay.Text = "ToolStripButton1"
        Me.tsbTasksModifiedDisplay.ToolTipText = "Highlight All Activities Modified after a Selected Date"
        '
        'tsbTaskShadowDisplay
        '
        Me.tsbTaskShadowDisplay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskShadowDisplay.Image = My.Resources.Resources.TaskShadow
        Me.tsbTaskShadowDisplay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskShadowDisplay.Name = "tsbTaskShadowDisplay"
        Me.tsbTaskShadowDisplay.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskShadowDisplay.Text = "Display Shadow Activities"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'tsbTaskFilterByClass
        '
        Me.tsbTaskFilterByClass.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskFilterByClass.Image = CType(resources.GetObject("tsbTaskFilterByClass.Image"), System.Drawing.Image)
        Me.tsbTaskFilterByClass.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskFilterByClass.Name = "tsbTaskFilterByClass"
        Me.tsbTaskFilterByClass.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskFilterByClass.Text = "ToolStripButton1"
        Me.tsbTaskFilterByClass.ToolTipText = "Display Activities for Selected Property Classes"
        '
        'tsbTaskResourceNamesDisplay
        '
        Me.tsbTaskResourceNamesDisplay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskResourceNamesDisplay.Image = My.Resources.Resources.ResourceDisplay
        Me.tsbTaskResourceNamesDisplay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskResourceNamesDisplay.Name = "tsbTaskResourceNamesDisplay"
        Me.tsbTaskResourceNamesDisplay.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskResourceNamesDisplay.Text = "ToolStripButton1"
        Me.tsbTaskResourceNamesDisplay.ToolTipText = "Display Activity Resource Names"
        '
        'tsbTaskDisplaySearchCodes
        '
        Me.tsbTaskDisplaySearchCodes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskDisplaySearchCodes.Image = My.Resources.Resources.TaskSearchv2
        Me.tsbTaskDisplaySearchCodes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskDisplaySearchCodes.Name = "tsbTaskDisplaySearchCodes"
        Me.tsbTaskDisplaySearchCodes.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskDisplaySearchCodes.Text = "ToolStripButton1"
        Me.tsbTaskDisplaySearchCodes.ToolTipText = "Display Activity Search Codes"
        '
        'tsbTaskDisplayAccountingCost
        '
        Me.tsbTaskDisplayAccountingCost.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskDisplayAccountingCost.Image = My.Resources.Resources.CostAccounting
        Me.tsbTaskDisplayAccountingCost.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskDisplayAccountingCost.Name = "tsbTaskDisplayAccountingCost"
        Me.tsbTaskDisplayAccountingCost.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskDisplayAccountingCost.Text = "ToolStripButton1"
        Me.tsbTaskDisplayAccountingCost.ToolTipText = "Display Activity Accounting Values Graph"
        '
        'tsLinkView
        '
        Me.tsLinkView.Dock = System.Windows.Forms.DockStyle.None
        Me.tsLinkView.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLinkView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbDisplayLinksAll, Me.tsbDisplayLinksInBand, Me.tsbDisplayLinksExitingBand, Me.tsbHighlightTaskLinks, Me.tsbDisplayLinksFSLimit, Me.tsbDisplayLinksHighlightNegFreeSlack})
        Me.tsLinkView.Location = New System.Drawing.Point(146, 297)
        Me.tsLinkView.Name = "tsLinkView"
        Me.tsLinkView.Size = New System.Drawing.Size(178, 25)
        Me.tsLinkView.TabIndex = 131
        '
        'tsbDisplayLinksAll
        '
        Me.tsbDisplayLinksAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayLinksAll.Image = CType(resources.GetObject("tsbDisplayLinksAll.Image"), System.Drawing.Image)
        Me.tsbDisplayLinksAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayLinksAll.Name = "tsbDisplayLinksAll"
        Me.tsbDisplayLinksAll.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayLinksAll.Text = "All"
        Me.tsbDisplayLinksAll.ToolTipText = "Display All Activity Relationships"
        '
        'tsbDisplayLinksInBand
        '
        Me.tsbDisplayLinksInBand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayLinksInBand.Image = CType(resources.GetObject("tsbDisplayLinksInBand.Image"), System.Drawing.Image)
        Me.tsbDisplayLinksInBand.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayLinksInBand.Name = "tsbDisplayLinksInBand"
        Me.tsbDisplayLinksInBand.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayLinksInBand.Text = "InBand"
        Me.tsbDisplayLinksInBand.ToolTipText = "Display Relationships within the Selected Band"
        '
        'tsbDisplayLinksExitingBand
        '
        Me.tsbDisplayLinksExitingBand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayLinksExitingBand.Image = CType(resources.GetObject("tsbDisplayLinksExitingBand.Image"), System.Drawing.Image)
        Me.tsbDisplayLinksExitingBand.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayLinksExitingBand.Name = "tsbDisplayLinksExitingBand"
        Me.tsbDisplayLinksExitingBand.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayLinksExitingBand.Text = "ExitingBand"
        Me.tsbDisplayLinksExitingBand.ToolTipText = "Display Relationships Exiting Selected Band"
        '
        'tsbHighlightTaskLinks
        '
        Me.tsbHighlightTaskLinks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbHighlightTaskLinks.Image = My.Resources.Resources.ShowTaskLinks
        Me.tsbHighlightTaskLinks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHighlightTaskLinks.Name = "tsbHighlightTaskLinks"
        Me.tsbHighlightTaskLinks.Size = New System.Drawing.Size(23, 22)
        Me.tsbHighlightTaskLinks.ToolTipText = "Highlight All Links for Selected Activity"
        '
        'tsbDisplayLinksFSLimit
        '
        Me.tsbDisplayLinksFSLimit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsiDisplayLinksFSLimitNone, Me.tsiDisplayLinksFSLimit002, Me.tsiDisplayLinksFSLimit003, Me.tsiDisplayLinksFSLimit004, Me.tsiDisplayLinksFSLimit005, Me.tsiDisplayLinksFSLimit010, Me.tsiDisplayLinksFSLimit015, Me.tsiDisplayLinksFSLimit030, Me.tsiDisplayLinksFSLimit060, Me.tsiDisplayLinksFSLimit090, Me.tsiDisplayLinksFSLimit120, Me.tsiDisplayLinksFSLimit180, Me.tsiDisplayLinksFSLimit365})
        Me.tsbDisplayLinksFSLimit.Image = CType(resources.GetObject("tsbDisplayLinksFSLimit.Image"), System.Drawing.Image)
        Me.tsbDisplayLinksFSLimit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayLinksFSLimit.Name = "tsbDisplayLinksFSLimit"
        Me.tsbDisplayLinksFSLimit.Size = New System.Drawing.Size(29, 22)
        Me.tsbDisplayLinksFSLimit.ToolTipText = "Display Relationships only for Activities with Free Slack < # days"
        '
        'tsiDisplayLinksFSLimitNone
        '
        Me.tsiDisplayLinksFSLimitNone.Name = "tsiDisplayLinksFSLimitNone"
        Me.tsiDisplayLinksFSLimitNone.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimitNone.Tag = "0"
        Me.tsiDisplayLinksFSLimitNone.Text = "NoLimit"
        '
        'tsiDisplayLinksFSLimit002
        '
        Me.tsiDisplayLinksFSLimit002.Name = "tsiDisplayLinksFSLimit002"
        Me.tsiDisplayLinksFSLimit002.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit002.Tag = "2"
        Me.tsiDisplayLinksFSLimit002.Text = "FS < 2"
        '
        'tsiDisplayLinksFSLimit003
        '
        Me.tsiDisplayLinksFSLimit003.Name = "tsiDisplayLinksFSLimit003"
        Me.tsiDisplayLinksFSLimit003.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit003.Tag = "3"
        Me.tsiDisplayLinksFSLimit003.Text = "FS < 3"
        '
        'tsiDisplayLinksFSLimit004
        '
        Me.tsiDisplayLinksFSLimit004.Name = "tsiDisplayLinksFSLimit004"
        Me.tsiDisplayLinksFSLimit004.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit004.Tag = "4"
        Me.tsiDisplayLinksFSLimit004.Text = "FS < 4"
        '
        'tsiDisplayLinksFSLimit005
        '
        Me.tsiDisplayLinksFSLimit005.Name = "tsiDisplayLinksFSLimit005"
        Me.tsiDisplayLinksFSLimit005.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit005.Tag = "5"
        Me.tsiDisplayLinksFSLimit005.Text = "FS < 5"
        '
        'tsiDisplayLinksFSLimit010
        '
        Me.tsiDisplayLinksFSLimit010.Name = "tsiDisplayLinksFSLimit010"
        Me.tsiDisplayLinksFSLimit010.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit010.Tag = "10"
        Me.tsiDisplayLinksFSLimit010.Text = "FS < 10"
        '
        'tsiDisplayLinksFSLimit015
        '
        Me.tsiDisplayLinksFSLimit015.Name = "tsiDisplayLinksFSLimit015"
        Me.tsiDisplayLinksFSLimit015.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit015.Tag = "15"
        Me.tsiDisplayLinksFSLimit015.Text = "FS < 15"
        '
        'tsiDisplayLinksFSLimit030
        '
        Me.tsiDisplayLinksFSLimit030.Name = "tsiDisplayLinksFSLimit030"
        Me.tsiDisplayLinksFSLimit030.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit030.Tag = "30"
        Me.tsiDisplayLinksFSLimit030.Text = "FS < 30"
        '
        'tsiDisplayLinksFSLimit060
        '
        Me.tsiDisplayLinksFSLimit060.Name = "tsiDisplayLinksFSLimit060"
        Me.tsiDisplayLinksFSLimit060.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit060.Tag = "60"
        Me.tsiDisplayLinksFSLimit060.Text = "FS < 60"
        '
        'tsiDisplayLinksFSLimit090
        '
        Me.tsiDisplayLinksFSLimit090.Name = "tsiDisplayLinksFSLimit090"
        Me.tsiDisplayLinksFSLimit090.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit090.Tag = "90"
        Me.tsiDisplayLinksFSLimit090.Text = "FS < 90"
        '
        'tsiDisplayLinksFSLimit120
        '
        Me.tsiDisplayLinksFSLimit120.Name = "tsiDisplayLinksFSLimit120"
        Me.tsiDisplayLinksFSLimit120.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit120.Tag = "120"
        Me.tsiDisplayLinksFSLimit120.Text = "FS < 120"
        '
        'tsiDisplayLinksFSLimit180
        '
        Me.tsiDisplayLinksFSLimit180.Name = "tsiDisplayLinksFSLimit180"
        Me.tsiDisplayLinksFSLimit180.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit180.Tag = "180"
        Me.tsiDisplayLinksFSLimit180.Text = "FS < 180"
        '
        'tsiDisplayLinksFSLimit365
        '
        Me.tsiDisplayLinksFSLimit365.Name = "tsiDisplayLinksFSLimit365"
        Me.tsiDisplayLinksFSLimit365.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit365.Tag = "365"
        Me.tsiDisplayLinksFSLimit365.Text = "FS < 365"
        '
        'tsbDisplayLinksHighlightNegFreeSlack
        '
        Me.tsbDisplayLinksHighlightNegFreeSlack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayLinksHighlightNegFreeSlack.Image = CType(resources.GetObject("tsbDisplayLinksHighlightNegFreeSlack.Image"), System.Drawing.Image)
        Me.tsbDisplayLinksHighlightNegFreeSlack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayLinksHighlightNegFreeSlack.Name = "tsbDisplayLinksHighlightNegFreeSlack"
        Me.tsbDisplayLinksHighlightNegFreeSlack.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayLinksHighlightNegFreeSlack.ToolTipText = "Highlight any Relationship that has negative Free Slack"
        '
        'tsTaskView
        '
        Me.tsTaskView.AllowItemReorder = True
        Me.tsTaskView.Dock = System.Windows.Forms.DockStyle.None
        Me.tsTaskView.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsTaskView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbQuickEditNameOnKeyPress, Me.tsbQuickEditNoteOnKeyPress, Me.ToolStripSeparator16, Me.tsbTaskDisplayNumber, Me.tsbTaskDisplayActivityID, Me.tsbTaskDisplayNames, Me.tsbDisplayTaskProgress, Me.tsbHideTaskComplete, Me.tsbTaskProgressReset, Me.tsbTaskHiddenWorkDays, Me.tsbMultiLineText, Me.tsbTaskResetTextStartPosition, Me.tsbTaskResetTextLength})
        Me.tsTaskView.Location = New System.Drawing.Point(146, 198)
        Me.tsTaskView.Name = "tsTaskView"
        Me.tsTaskView.Size = New System.Drawing.Size(262, 25)
        Me.tsTaskView.TabIndex = 132
        '
        'tsbQuickEditNameOnKeyPress
        '
        Me.tsbQuickEditNameOnKeyPress.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbQuickEditNameOnKeyPress.Image = My.Resources.Resources.TaskNameEdit
        Me.tsbQuickEditNameOnKeyPress.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbQuickEditNameOnKeyPress.Name = "tsbQuickEditNameOnKeyPress"
        Me.tsbQuickEditNameOnKeyPress.Size = New System.Drawing.Size(23, 22)
        Me.tsbQuickEditNameOnKeyPress.ToolTipText = "Quick Edit Mode for Activity Name (Edit Selected Activity Name on Key Press)"
        '
        'tsbQuickEditNoteOnKeyPress
        '
        Me.tsbQuickEditNoteOnKeyPress.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbQuickEditNoteOnKeyPress.Image = My.Resources.Resources.NoteModificationEdit
        Me.tsbQuickEditNoteOnKeyPress.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbQuickEditNoteOnKeyPress.Name = "tsbQuickEditNoteOnKeyPress"
        Me.tsbQuickEditNoteOnKeyPress.Size = New System.Drawing.Size(23, 22)
        Me.tsbQuickEditNoteOnKeyPress.Text = "ToolStripButton1"
        Me.tsbQuickEditNoteOnKeyPress.ToolTipText = "Quick Edit Mode for Modified Note (Edit the Selected Activity's Modified Note On " & _
            "Key Press)"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'tsbTaskDisplayNumber
        '
        Me.tsbTaskDisplayNumber.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskDisplayNumber.Image = CType(resources.GetObject("tsbTaskDisplayNumber.Image"), System.Drawing.Image)
        Me.tsbTaskDisplayNumber.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskDisplayNumber.Name = "tsbTaskDisplayNumber"
        Me.tsbTaskDisplayNumber.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskDisplayNumber.Text = "ToolStripButton1"
        Me.tsbTaskDisplayNumber.ToolTipText = "Display the Activity Number"
        '
        'tsbTaskDisplayActivityID
        '
        Me.tsbTaskDisplayActivityID.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskDisplayActivityID.Image = CType(resources.GetObject("tsbTaskDisplayActivityID.Image"), System.Drawing.Image)
        Me.tsbTaskDisplayActivityID.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskDisplayActivityID.Name = "tsbTaskDisplayActivityID"
        Me.tsbTaskDisplayActivityID.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskDisplayActivityID.Text = "ToolStripButton1"
        Me.tsbTaskDisplayActivityID.ToolTipText = "Display the Activity ID"
        '
        'tsbTaskDisplayNames
        '
        Me.tsbTaskDisplayNames.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskDisplayNames.Image = CType(resources.GetObject("tsbTaskDisplayNames.Image"), System.Drawing.Image)
        Me.tsbTaskDisplayNames.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskDisplayNames.Name = "tsbTaskDisplayNames"
        Me.tsbTaskDisplayNames.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskDisplayNames.Text = "Display Task Names"
        Me.tsbTaskDisplayNames.ToolTipText = "Display Activity Names"
        '
        'tsbDisplayTaskProgress
        '
        Me.tsbDisplayTaskProgress.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayTaskProgress.Image = My.Resources.Resources.DisplayTaskProgress
        Me.tsbDisplayTaskProgress.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayTaskProgress.Name = "tsbDisplayTaskProgress"
        Me.tsbDisplayTaskProgress.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayTaskProgress.ToolTipText = "Display Activity Progress"
        '
        'tsbHideTaskComplete
        '
        Me.tsbHideTaskComplete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbHideTaskComplete.Image = CType(resources.GetObject("tsbHideTaskComplete.Image"), System.Drawing.Image)
        Me.tsbHideTaskComplete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHideTaskComplete.Name = "tsbHideTaskComplete"
        Me.tsbHideTaskComplete.Size = New System.Drawing.Size(23, 22)
        Me.tsbHideTaskComplete.Text = "ToolStripButton1"
        Me.tsbHideTaskComplete.ToolTipText = "Hide Completed Activities (All Locked Activities will still display)"
        '
        'tsbTaskProgressReset
        '
        Me.tsbTaskProgressReset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskProgressReset.Image = CType(resources.GetObject("tsbTaskProgressReset.Image"), System.Drawing.Image)
        Me.tsbTaskProgressReset.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskProgressReset.Name = "tsbTaskProgressReset"
        Me.tsbTaskProgressReset.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskProgressReset.Text = "ToolStripButton1"
        Me.tsbTaskProgressReset.ToolTipText = "Clear Activity Progress Completed"
        '
        'tsbTaskHiddenWorkDays
        '
        Me.tsbTaskHiddenWorkDays.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskHiddenWorkDays.Image = My.Resources.Resources.TaskHiddenWorkDays
        Me.tsbTaskHiddenWorkDays.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskHiddenWorkDays.Name = "tsbTaskHiddenWorkDays"
        Me.tsbTaskHiddenWorkDays.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskHiddenWorkDays.Text = "ToolStripButton1"
        Me.tsbTaskHiddenWorkDays.ToolTipText = "Display Hidden Work Days for Activities"
        '
        'tsbMultiLineText
        '
        Me.tsbMultiLineText.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbMultiLineText.Image = My.Resources.Resources.MultiLineText
        Me.tsbMultiLineText.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMultiLineText.Name = "tsbMultiLineText"
        Me.tsbMultiLineText.Size = New System.Drawing.Size(23, 22)
        Me.tsbMultiLineText.Text = "Enable Multiline Task Text"
        Me.tsbMultiLineText.ToolTipText = "Permit Activity Names to Span Multiple Lines "
        Me.tsbMultiLineText.Visible = False
        '
        'tsbTaskResetTextStartPosition
        '
        Me.tsbTaskResetTextStartPosition.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskResetTextStartPosition.Image = CType(resources.GetObject("tsbTaskResetTextStartPosition.Image"), System.Drawing.Image)
        Me.tsbTaskResetTextStartPosition.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskResetTextStartPosition.Name = "tsbTaskResetTextStartPosition"
        Me.tsbTaskResetTextStartPosition.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskResetTextStartPosition.ToolTipText = "Reset the Activity Text to Default Start Position"
        '
        'tsbTaskResetTextLength
        '
        Me.tsbTaskResetTextLength.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskResetTextLength.Image = CType(resources.GetObject("tsbTaskResetTextLength.Image"), System.Drawing.Image)
        Me.tsbTaskResetTextLength.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskResetTextLength.Name = "tsbTaskResetTextLength"
        Me.tsbTaskResetTextLength.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskResetTextLength.ToolTipText = "Reset Activity Name Length to Activity Duration Length for Selected Band or Acti" & _
            "vities"
        '
        'tsBands
        '
        Me.tsBands.AllowItemReorder = True
        Me.tsBands.Dock = System.Windows.Forms.DockStyle.None
        Me.tsBands.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsBands.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbBandDisplaySummaryBar, Me.tsbBandDisplayLineToParent, Me.tsbBandDisplayMaxSubLevel, Me.tsbBandDisplayNumbers, Me.tsbBandDisplayNames, Me.tsbBandDisplayWbsId, Me.tsbBandHideComplete, Me.tsbDalreliaAllTasks, Me.tsbDalreliaBandTasks})
        Me.tsBands.Location = New System.Drawing.Point(146, 165)
        Me.tsBands.Name = "tsBands"
        Me.tsBands.Size = New System.Drawing.Size(219, 25)
        Me.tsBands.TabIndex = 133
        '
        'tsbBandDisplaySummaryBar
        '
        Me.tsbBandDisplaySummaryBar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplaySummaryBar.Image = CType(resources.GetObject("tsbBandDisplaySummaryBar.Image"), System.Drawing.Image)
        Me.tsbBandDisplaySummaryBar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandDisplaySummaryBar.Name = "tsbBandDisplaySummaryBar"
        Me.tsbBandDisplaySummaryBar.Size = New System.Drawing.Size(23, 22)
        Me.tsbBandDisplaySummaryBar.Text = "ToolStripButton2"
        Me.tsbBandDisplaySummaryBar.ToolTipText = "Display Band Summary Bar"
        '
        'tsbBandDisplayLineToParent
        '
        Me.tsbBandDisplayLineToParent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayLineToParent.Image = My.Resources.Resources.BandDisplayBarToParent
        Me.tsbBandDisplayLineToParent.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandDisplayLineToParent.Name = "tsbBandDisplayLineToParent"
        Me.tsbBandDisplayLineToParent.Size = New System.Drawing.Size(23, 22)
        Me.tsbBandDisplayLineToParent.Text = "ToolStripButton1"
        Me.tsbBandDisplayLineToParent.ToolTipText = "Display Line from Sub-Band to Parent Band"
        '
        'tsbBandDisplayMaxSubLevel
        '
        Me.tsbBandDisplayMaxSubLevel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbBandDisplayMaxBandSubLevelAll, Me.tsbBandDisplayMaxSubLevel1, Me.tsbBandDisplayMaxSubLevel2, Me.tsbBandDisplayMaxSubLevel3, Me.tsbBandDisplayMaxSubLevel4, Me.tsbBandDisplayMaxSubLevel5, Me.tsbBandDisplayMaxSubLevel6, Me.tsbBandDisplayMaxSubLevel7, Me.tsbBandDisplayMaxSubLevel8, Me.tsbBandDisplayMaxSubLevel9})
        Me.tsbBandDisplayMaxSubLevel.Image = My.Resources.Resources.BandMaxLevelAll
        Me.tsbBandDisplayMaxSubLevel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandDisplayMaxSubLevel.Name = "tsbBandDisplayMaxSubLevel"
        Me.tsbBandDisplayMaxSubLevel.Size = New System.Drawing.Size(32, 22)
        Me.tsbBandDisplayMaxSubLevel.Text = "Max Lvl"
        Me.tsbBandDisplayMaxSubLevel.ToolTipText = "Maximum Band Level to Display"
        '
        'tsbBandDisplayMaxBandSubLevelAll
        '
        Me.tsbBandDisplayMaxBandSubLevelAll.AutoSize = False
        Me.tsbBandDisplayMaxBandSubLevelAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxBandSubLevelAll.Image = My.Resources.Resources.BandMaxLevelAll
        Me.tsbBandDisplayMaxBandSubLevelAll.Name = "tsbBandDisplayMaxBandSubLevelAll"
        Me.tsbBandDisplayMaxBandSubLevelAll.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxBandSubLevelAll.Tag = "100"
        Me.tsbBandDisplayMaxBandSubLevelAll.Text = "All"
        '
        'tsbBandDisplayMaxSubLevel1
        '
        Me.tsbBandDisplayMaxSubLevel1.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel1.Image = CType(resources.GetObject("tsbBandDisplayMaxSubLevel1.Image"), System.Drawing.Image)
        Me.tsbBandDisplayMaxSubLevel1.Name = "tsbBandDisplayMaxSubLevel1"
        Me.tsbBandDisplayMaxSubLevel1.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel1.Tag = "1"
        Me.tsbBandDisplayMaxSubLevel1.Text = "1"
        '
        'tsbBandDisplayMaxSubLevel2
        '
        Me.tsbBandDisplayMaxSubLevel2.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel2.Image = My.Resources.Resources.BandMaxLevel2
        Me.tsbBandDisplayMaxSubLevel2.Name = "tsbBandDisplayMaxSubLevel2"
        Me.tsbBandDisplayMaxSubLevel2.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel2.Tag = "2"
        Me.tsbBandDisplayMaxSubLevel2.Text = "2"
        '
        'tsbBandDisplayMaxSubLevel3
        '
        Me.tsbBandDisplayMaxSubLevel3.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel3.Image = My.Resources.Resources.BandMaxLevel3
        Me.tsbBandDisplayMaxSubLevel3.Name = "tsbBandDisplayMaxSubLevel3"
        Me.tsbBandDisplayMaxSubLevel3.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel3.Tag = "3"
        Me.tsbBandDisplayMaxSubLevel3.Text = "3"
        '
        'tsbBandDisplayMaxSubLevel4
        '
        Me.tsbBandDisplayMaxSubLevel4.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel4.Image = My.Resources.Resources.BandMaxLevel4
        Me.tsbBandDisplayMaxSubLevel4.Name = "tsbBandDisplayMaxSubLevel4"
        Me.tsbBandDisplayMaxSubLevel4.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel4.Tag = "4"
        Me.tsbBandDisplayMaxSubLevel4.Text = "4"
        '
        'tsbBandDisplayMaxSubLevel5
        '
        Me.tsbBandDisplayMaxSubLevel5.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel5.Image = My.Resources.Resources.BandMaxLevel5
        Me.tsbBandDisplayMaxSubLevel5.Name = "tsbBandDisplayMaxSubLevel5"
        Me.tsbBandDisplayMaxSubLevel5.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel5.Tag = "5"
        Me.tsbBandDisplayMaxSubLevel5.Text = "5"
        '
        'tsbBandDisplayMaxSubLevel6
        '
        Me.tsbBandDisplayMaxSubLevel6.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel6.Image = My.Resources.Resources.BandMaxLevel6
        Me.tsbBandDisplayMaxSubLevel6.Name = "tsbBandDisplayMaxSubLevel6"
        Me.tsbBandDisplayMaxSubLevel6.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel6.Tag = "6"
        Me.tsbBandDisplayMaxSubLevel6.Text = "6"
        '
        'tsbBandDisplayMaxSubLevel7
        '
        Me.tsbBandDisplayMaxSubLevel7.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel7.Image = My.Resources.Resources.BandMaxLevel7
        Me.tsbBandDisplayMaxSubLevel7.Name = "tsbBandDisplayMaxSubLevel7"
        Me.tsbBandDisplayMaxSubLevel7.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel7.Tag = "7"
        Me.tsbBandDisplayMaxSubLevel7.Text = "7"
        '
        'tsbBandDisplayMaxSubLevel8
        '
        Me.tsbBandDisplayMaxSubLevel8.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel8.Image = My.Resources.Resources.BandMaxLevel8
        Me.tsbBandDisplayMaxSubLevel8.Name = "tsbBandDisplayMaxSubLevel8"
        Me.tsbBandDisplayMaxSubLevel8.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel8.Tag = "8"
        Me.tsbBandDisplayMaxSubLevel8.Text = "8"
        '
        'tsbBandDisplayMaxSubLevel9
        '
        Me.tsbBandDisplayMaxSubLevel9.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel9.Image = My.Resources.Resources.BandMaxLevel9
        Me.tsbBandDisplayMaxSubLevel9.Name = "tsbBandDisplayMaxSubLevel9"
        Me.tsbBandDisplayMaxSubLevel9.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel9.Tag = "9"
        Me.tsbBandDisplayMaxSubLevel9.Text = "9"
        '
        'tsbBandDisplayNumbers
        '
        Me.tsbBandDisplayNumbers.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayNumbers.Image = CType(resources.GetObject("tsbBandDisplayNumbers.Image"), System.Drawing.Image)
        Me.tsbBandDisplayNumbers.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandDisplayNumbers.Name = "tsbBandDisplayNumbers"
        Me.tsbBandDisplayNumbers.Size = New System.Drawing.Size(23, 22)
        Me.tsbBandDisplayNumbers.Text = "ToolStripButton1"
        Me.tsbBandDisplayNumbers.ToolTipText = "Display Band Numbers"
        '
        'tsbBandDisplayNames
        '
        Me.tsbBandDisplayNames.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayNames.Image = CType(resources.GetObject("tsbBandDisplayNames.Image"), System.Drawing.Image)
        Me.tsbBandDisplayNames.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandDisplayNames.Name = "tsbBandDisplayNames"
        Me.tsbBandDisplayNames.Size = New System.Drawing.Size(23, 22)
        Me.tsbBandDisplayNames.Text = "ToolStripButton1"
        Me.tsbBandDisplayNames.ToolTipText = "Display Band Names"
        '
        'tsbBandDisplayWbsId
        '
        Me.tsbBandDisplayWbsId.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayWbsId.Image = My.Resources.Resources.BandDisplayWbsId
        Me.tsbBandDisplayWbsId.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandDisplayWbsId.Name = "tsbBandDisplayWbsId"
        Me.tsbBandDisplayWbsId.Size = New System.Drawing.Size(23, 22)
        Me.tsbBandDisplayWbsId.Text = "ToolStripButton1"
        Me.tsbBandDisplayWbsId.ToolTipText = "Display the Band Work Breakdown Structure ID"
        '
        'tsbBandHideComplete
        '
        Me.tsbBandHideComplete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandHideComplete.Image = CType(resources.GetObject("tsbBandHideComplete.Image"), System.Drawing.Image)
        Me.tsbBandHideComplete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandHideComplete.Name = "tsbBandHideComplete"
        Me.tsbBandHideComplete.Size = New System.Drawing.Size(23, 22)
        Me.tsbBandHideComplete.Text = "ToolStripButton1"
        Me.tsbBandHideComplete.ToolTipText = "Hide Band when Sub-Bands and Activities are complete"
        '
        'tsbDalreliaAllTasks
        '
        Me.tsbDalreliaAllTasks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDalreliaAllTasks.Image = My.Resources.Resources.DalreliaAll
        Me.tsbDalreliaAllTasks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDalreliaAllTasks.Name = "tsbDalreliaAllTasks"
        Me.tsbDalreliaAllTasks.Size = New System.Drawing.Size(23, 22)
        Me.tsbDalreliaAllTasks.ToolTipText = "Dalrelia All Activities in All Bands"
        '
        'tsbDalreliaBandTasks
        '
        Me.tsbDalreliaBandTasks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDalreliaBandTasks.Image = CType(resources.GetObject("tsbDalreliaBandTasks.Image"), System.Drawing.Image)
        Me.tsbDalreliaBandTasks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDalreliaBandTasks.Name = "tsbDalreliaBandTasks"
        Me.tsbDalreliaBandTasks.Size = New System.Drawing.Size(23, 22)
        Me.tsbDalreliaBandTasks.ToolTipText = "Dalrelia All Activities in Selected Band"
        '
        'tsCriticalPath
        '
        Me.tsCriticalPath.AllowItemReorder = True
        Me.tsCriticalPath.Dock = System.Windows.Forms.DockStyle.None
        Me.tsCriticalPath.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsCriticalPath.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbEarlyStartFwdPass, Me.tsbEarlyStartAccept, Me.tsbLateStartBkwdPass, Me.tsbLateStartAccept, Me.tsbDisplayCriticalTasks, Me.txtDisplayNearCritical, Me.tsbDisplayNearCriticalTasks, Me.tsbDisplayTotalFloat})
        Me.tsCriticalPath.Location = New System.Drawing.Point(146, 363)
        Me.tsCriticalPath.Name = "tsCriticalPath"
        Me.tsCriticalPath.Size = New System.Drawing.Size(173, 25)
        Me.tsCriticalPath.TabIndex = 134
        '
        'tsbEarlyStartFwdPass
        '
        Me.tsbEarlyStartFwdPass.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEarlyStartFwdPass.Image = CType(resources.GetObject("tsbEarlyStartFwdPass.Image"), System.Drawing.Image)
        Me.tsbEarlyStartFwdPass.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEarlyStartFwdPass.Name = "tsbEarlyStartFwdPass"
        Me.tsbEarlyStartFwdPass.Size = New System.Drawing.Size(23, 22)
        Me.tsbEarlyStartFwdPass.Text = "ToolStripButton1"
        Me.tsbEarlyStartFwdPass.ToolTipText = "Display Early Start/Finish"
        '
        'tsbEarlyStartAccept
        '
        Me.tsbEarlyStartAccept.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEarlyStartAccept.Image = CType(resources.GetObject("tsbEarlyStartAccept.Image"), System.Drawing.Image)
        Me.tsbEarlyStartAccept.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEarlyStartAccept.Name = "tsbEarlyStartAccept"
        Me.tsbEarlyStartAccept.Size = New System.Drawing.Size(23, 22)
        Me.tsbEarlyStartAccept.Text = "ToolStripButton1"
        Me.tsbEarlyStartAccept.ToolTipText = "Accept Early Start/Finish as Scheduled Start/Finish"
        '
        'tsbLateStartBkwdPass
        '
        Me.tsbLateStartBkwdPass.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLateStartBkwdPass.Image = CType(resources.GetObject("tsbLateStartBkwdPass.Image"), System.Drawing.Image)
        Me.tsbLateStartBkwdPass.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLateStartBkwdPass.Name = "tsbLateStartBkwdPass"
        Me.tsbLateStartBkwdPass.Size = New System.Drawing.Size(23, 22)
        Me.tsbLateStartBkwdPass.Text = "ToolStripButton1"
        Me.tsbLateStartBkwdPass.ToolTipText = "Display Late Start/Finish"
        '
        'tsbLateStartAccept
        '
        Me.tsbLateStartAccept.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLateStartAccept.Image = CType(resources.GetObject("tsbLateStartAccept.Image"), System.Drawing.Image)
        Me.tsbLateStartAccept.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLateStartAccept.Name = "tsbLateStartAccept"
        Me.tsbLateStartAccept.Size = New System.Drawing.Size(23, 22)
        Me.tsbLateStartAccept.Text = "Accept Late Start/Finish as Scheduled Start/Finish"
        '
        'tsbDisplayCriticalTasks
        '
        Me.tsbDisplayCriticalTasks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayCriticalTasks.Image = CType(resources.GetObject("tsbDisplayCriticalTasks.Image"), System.Drawing.Image)
        Me.tsbDisplayCriticalTasks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayCriticalTasks.Name = "tsbDisplayCriticalTasks"
        Me.tsbDisplayCriticalTasks.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayCriticalTasks.Text = "ToolStripButton1"
        Me.tsbDisplayCriticalTasks.ToolTipText = "Calculate & Display of Critical Tasks"
        '
        'txtDisplayNearCritical
        '
        Me.txtDisplayNearCritical.AcceptsReturn = True
        Me.txtDisplayNearCritical.Name = "txtDisplayNearCritical"
        Me.txtDisplayNearCritical.Size = New System.Drawing.Size(30, 25)
        Me.txtDisplayNearCritical.ToolTipText = "Highlight Activities within #-days of the critical path total float"
        '
        'tsbDisplayNearCriticalTasks
        '
        Me.tsbDisplayNearCriticalTasks.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsiDisplayNearCritical01, Me.tsiDisplayNearCritical02, Me.tsiDisplayNearCritical03, Me.tsiDisplayNearCritical04, Me.tsiDisplayNearCritical05, Me.tsiDisplayNearCritical06, Me.tsiDisplayNearCritical07, Me.tsiDisplayNearCritical08, Me.tsiDisplayNearCritical09, Me.tsiDisplayNearCritical10, Me.tsiDisplayNearCritical15, Me.tsiDisplayNearCritical20, Me.tsiDisplayNearCritical30})
        Me.tsbDisplayNearCriticalTasks.Image = CType(resources.GetObject("tsbDisplayNearCriticalTasks.Image"), System.Drawing.Image)
        Me.tsbDisplayNearCriticalTasks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayNearCriticalTasks.Name = "tsbDisplayNearCriticalTasks"
        Me.tsbDisplayNearCriticalTasks.Size = New System.Drawing.Size(42, 22)
        Me.tsbDisplayNearCriticalTasks.Tag = "3"
        Me.tsbDisplayNearCriticalTasks.Text = "3"
        Me.tsbDisplayNearCriticalTasks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbDisplayNearCriticalTasks.ToolTipText = "Highlight near critical activities"
        Me.tsbDisplayNearCriticalTasks.Visible = False
        '
        'tsiDisplayNearCritical01
        '
        Me.tsiDisplayNearCritical01.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical01.Name = "tsiDisplayNearCritical01"
        Me.tsiDisplayNearCritical01.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical01.Tag = "1"
        Me.tsiDisplayNearCritical01.Text = "1"
        Me.tsiDisplayNearCritical01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical01.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical01.ToolTipText = "Highlight Activities within 1 Day of Critical"
        '
        'tsiDisplayNearCritical02
        '
        Me.tsiDisplayNearCritical02.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical02.Name = "tsiDisplayNearCritical02"
        Me.tsiDisplayNearCritical02.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical02.Tag = "2"
        Me.tsiDisplayNearCritical02.Text = "2"
        Me.tsiDisplayNearCritical02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical02.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical02.ToolTipText = "Highlight Activities within 2 Days of Critical"
        '
        'tsiDisplayNearCritical03
        '
        Me.tsiDisplayNearCritical03.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical03.Name = "tsiDisplayNearCritical03"
        Me.tsiDisplayNearCritical03.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical03.Tag = "3"
        Me.tsiDisplayNearCritical03.Text = "3"
        Me.tsiDisplayNearCritical03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical03.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical03.ToolTipText = "Highlight Activities within 3 Days of Critical"
        '
        'tsiDisplayNearCritical04
        '
        Me.tsiDisplayNearCritical04.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical04.Name = "tsiDisplayNearCritical04"
        Me.tsiDisplayNearCritical04.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical04.Tag = "4"
        Me.tsiDisplayNearCritical04.Text = "4"
        Me.tsiDisplayNearCritical04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical04.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical04.ToolTipText = "Highlight Activities within 4 Days of Critical"
        '
        'tsiDisplayNearCritical05
        '
        Me.tsiDisplayNearCritical05.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical05.Name = "tsiDisplayNearCritical05"
        Me.tsiDisplayNearCritical05.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical05.Tag = "5"
        Me.tsiDisplayNearCritical05.Text = "5"
        Me.tsiDisplayNearCritical05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical05.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical05.ToolTipText = "Highlight Activities within 5 Days of Critical"
        '
        'tsiDisplayNearCritical06
        '
        Me.tsiDisplayNearCritical06.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical06.Name = "tsiDisplayNearCritical06"
        Me.tsiDisplayNearCritical06.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical06.Tag = "6"
        Me.tsiDisplayNearCritical06.Text = "6"
        Me.tsiDisplayNearCritical06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical06.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical06.ToolTipText = "Highlight Activities within 6 Days of Critical"
        '
        'tsiDisplayNearCritical07
        '
        Me.tsiDisplayNearCritical07.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical07.Name = "tsiDisplayNearCritical07"
        Me.tsiDisplayNearCritical07.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical07.Tag = "7"
        Me.tsiDisplayNearCritical07.Text = "7"
        Me.tsiDisplayNearCritical07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical07.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical07.ToolTipText = "Highlight Activities within 7 Days of Critical"
        '
        'tsiDisplayNearCritical08
        '
        Me.tsiDisplayNearCritical08.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical08.Name = "tsiDisplayNearCritical08"
        Me.tsiDisplayNearCritical08.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical08.Tag = "8"
        Me.tsiDisplayNearCritical08.Text = "8"
        Me.tsiDisplayNearCritical08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical08.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical08.ToolTipText = "Highlight Activities within 8 Days of Critical"
        '
        'tsiDisplayNearCritical09
        '
        Me.tsiDisplayNearCritical09.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical09.Name = "tsiDisplayNearCritical09"
        Me.tsiDisplayNearCritical09.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical09.Tag = "9"
        Me.tsiDisplayNearCritical09.Text = "9"
        Me.tsiDisplayNearCritical09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical09.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical09.ToolTipText = "Highlight Activites within 9 Days of Critical"
        '
        'tsiDisplayNearCritical10
        '
        Me.tsiDisplayNearCritical10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical10.Name = "tsiDisplayNearCritical10"
        Me.tsiDisplayNearCritical10.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical10.Tag = "10"
        Me.tsiDisplayNearCritical10.Text = "10"
        Me.tsiDisplayNearCritical10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical10.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical10.ToolTipText = "Highlight Activities within 10 Days of Critical"
        '
        'tsiDisplayNearCritical15
        '
        Me.tsiDisplayNearCritical15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical15.Name = "tsiDisplayNearCritical15"
        Me.tsiDisplayNearCritical15.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical15.Tag = "15"
        Me.tsiDisplayNearCritical15.Text = "15"
        Me.tsiDisplayNearCritical15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical15.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical15.ToolTipText = "Highlight Activities within 15 Days of Critical"
        '
        'tsiDisplayNearCritical20
        '
        Me.tsiDisplayNearCritical20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical20.Name = "tsiDisplayNearCritical20"
        Me.tsiDisplayNearCritical20.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical20.Tag = "20"
        Me.tsiDisplayNearCritical20.Text = "20"
        Me.tsiDisplayNearCritical20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical20.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical20.ToolTipText = "Highlight Activities within 20 Days of Critical"
        '
        'tsiDisplayNearCritical30
        '
        Me.tsiDisplayNearCritical30.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDisplayNearCritical30.Name = "tsiDisplayNearCritical30"
        Me.tsiDisplayNearCritical30.Size = New System.Drawing.Size(86, 22)
        Me.tsiDisplayNearCritical30.Tag = "30"
        Me.tsiDisplayNearCritical30.Text = "30"
        Me.tsiDisplayNearCritical30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsiDisplayNearCritical30.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsiDisplayNearCritical30.ToolTipText = "Highlight Activities within 30 Days of Critical"
        '
        'tsbDisplayTotalFloat
        '
        Me.tsbDisplayTotalFloat.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayTotalFloat.Image = CType(resources.GetObject("tsbDisplayTotalFloat.Image"), System.Drawing.Image)
        Me.tsbDisplayTotalFloat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayTotalFloat.Name = "tsbDisplayTotalFloat"
        Me.tsbDisplayTotalFloat.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayTotalFloat.Text = "ToolStripButton1"
        Me.tsbDisplayTotalFloat.ToolTipText = "Display Total Float for each Activity"
        '
        'frmToolBars
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(437, 553)
        Me.Controls.Add(Me.tsCriticalPath)
        Me.Controls.Add(Me.tsBands)
        Me.Controls.Add(Me.tsTaskView)
        Me.Controls.Add(Me.tsLinkView)
        Me.Controls.Add(Me.tsTaskFilters)
        Me.Controls.Add(Me.tsChartRows)
        Me.Controls.Add(Me.tsChartView)
        Me.Controls.Add(Me.chkBandDisplay)
        Me.Controls.Add(Me.btnResetSettings)
        Me.Controls.Add(Me.tsTaskSnap)
        Me.Controls.Add(Me.chkMiscellaneous)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.btnSaveSettings)
        Me.Controls.Add(Me.btnLoadSettings)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkPrint)
        Me.Controls.Add(Me.tsPrintZones)
        Me.Controls.Add(Me.chkActivityMovement)
        Me.Controls.Add(Me.tsTaskPropertiesMove)
        Me.Controls.Add(Me.chkCriticalPath)
        Me.Controls.Add(Me.chkActivityFilters)
        Me.Controls.Add(Me.chkNotes)
        Me.Controls.Add(Me.tsNoteView)
        Me.Controls.Add(Me.chkLinks)
        Me.Controls.Add(Me.chkActivities)
        Me.Controls.Add(Me.chkChartRows)
        Me.Controls.Add(Me.chkFence)
        Me.Controls.Add(Me.tsFence)
        Me.Controls.Add(Me.tsChartScale)
        Me.Controls.Add(Me.chkCalendarDisplayItems)
        Me.Controls.Add(Me.chkScale)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmToolBars"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Toolbar Settings"
        Me.tsChartScale.ResumeLayout(False)
        Me.tsChartScale.PerformLayout()
        Me.tsFence.ResumeLayout(False)
        Me.tsFence.PerformLayout()
        Me.tsNoteView.ResumeLayout(False)
        Me.tsNoteView.PerformLayout()
        Me.tsTaskPropertiesMove.ResumeLayout(False)
        Me.tsTaskPropertiesMove.PerformLayout()
        Me.tsPrintZones.ResumeLayout(False)
        Me.tsPrintZones.PerformLayout()
        Me.tsTaskSnap.ResumeLayout(False)
        Me.tsTaskSnap.PerformLayout()
        Me.tsChartView.ResumeLayout(False)
        Me.tsChartView.PerformLayout()
        Me.tsChartRows.ResumeLayout(False)
        Me.tsChartRows.PerformLayout()
        Me.tsTaskFilters.ResumeLayout(False)
        Me.tsTaskFilters.PerformLayout()
        Me.tsLinkView.ResumeLayout(False)
        Me.tsLinkView.PerformLayout()
        Me.tsTaskView.ResumeLayout(False)
        Me.tsTaskView.PerformLayout()
        Me.tsBands.ResumeLayout(False)
        Me.tsBands.PerformLayout()
        Me.tsCriticalPath.ResumeLayout(False)
        Me.tsCriticalPath.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
