Partial Class frmChart
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChart))
        '
        'mnuChartActivityDurationType
        '
        Me.mnuChartActivityDurationType.Image = My.Resources.Resources.TaskDurationType
        Me.mnuChartActivityDurationType.Name = "mnuChartActivityDurationType"
        Me.mnuChartActivityDurationType.Size = New System.Drawing.Size(208, 22)
        Me.mnuChartActivityDurationType.Text = "Duration Type"
        Me.mnuChartActivityDurationType.ToolTipText = "Change the Duration Type for Selected Activities"
        '
        'mnuChartActivityNameQuickEdit
        '
        Me.mnuChartActivityNameQuickEdit.Image = My.Resources.Resources.EditTaskNameOnKeyPress
        Me.mnuChartActivityNameQuickEdit.Name = "mnuChartActivityNameQuickEdit"
        Me.mnuChartActivityNameQuickEdit.Size = New System.Drawing.Size(208, 22)
        Me.mnuChartActivityNameQuickEdit.Text = "Quick Edit Name"
        '
        'mnuChartActivityNoteQuickEdit
        '
        Me.mnuChartActivityNoteQuickEdit.Image = My.Resources.Resources.EditTaskNameOnKeyPress
        Me.mnuChartActivityNoteQuickEdit.Name = "mnuChartActivityNoteQuickEdit"
        Me.mnuChartActivityNoteQuickEdit.Size = New System.Drawing.Size(208, 22)
        Me.mnuChartActivityNoteQuickEdit.Text = "Quick Edit Modified Note"
        '
        'ScaleToolStripMenuItem
        '
        Me.ScaleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuScaleDay, Me.mnuScaleWeek, Me.mnuScaleMonth, Me.mnuScaleQuarter, Me.mnuScaleYear, Me.ToolStripSeparator8, Me.mnuScaleNoSaturday, Me.mnuScaleNoSunday, Me.mnuScaleNoHoliday, Me.ToolStripSeparator9})
        Me.ScaleToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.ScaleToolStripMenuItem.MergeIndex = 5
        Me.ScaleToolStripMenuItem.Name = "ScaleToolStripMenuItem"
        Me.ScaleToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.ScaleToolStripMenuItem.Text = "Scale"
        Me.ScaleToolStripMenuItem.ToolTipText = "Change the Calendar Scale"
        '
        'mnuScaleDay
        '
        Me.mnuScaleDay.Image = CType(resources.GetObject("mnuScaleDay.Image"), System.Drawing.Image)
        Me.mnuScaleDay.Name = "mnuScaleDay"
        Me.mnuScaleDay.Size = New System.Drawing.Size(139, 22)
        Me.mnuScaleDay.Text = "Day"
        '
        'mnuScaleWeek
        '
        Me.mnuScaleWeek.Image = CType(resources.GetObject("mnuScaleWeek.Image"), System.Drawing.Image)
        Me.mnuScaleWeek.Name = "mnuScaleWeek"
        Me.mnuScaleWeek.Size = New System.Drawing.Size(139, 22)
        Me.mnuScaleWeek.Text = "Week"
        '
        'mnuScaleMonth
        '
        Me.mnuScaleMonth.Image = CType(resources.GetObject("mnuScaleMonth.Image"), System.Drawing.Image)
        Me.mnuScaleMonth.Name = "mnuScaleMonth"
        Me.mnuScaleMonth.Size = New System.Drawing.Size(139, 22)
        Me.mnuScaleMonth.Text = "Month"
        '
        'mnuScaleQuarter
        '
        Me.mnuScaleQuarter.Image = CType(resources.GetObject("mnuScaleQuarter.Image"), System.Drawing.Image)
        Me.mnuScaleQuarter.Name = "mnuScaleQuarter"
        Me.mnuScaleQuarter.Size = New System.Drawing.Size(139, 22)
        Me.mnuScaleQuarter.Text = "Quarter"
        '
        'mnuScaleYear
        '
        Me.mnuScaleYear.Image = CType(resources.GetObject("mnuScaleYear.Image"), System.Drawing.Image)
        Me.mnuScaleYear.Name = "mnuScaleYear"
        Me.mnuScaleYear.Size = New System.Drawing.Size(139, 22)
        Me.mnuScaleYear.Text = "Year"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(136, 6)
        '
        'mnuScaleNoSaturday
        '
        Me.mnuScaleNoSaturday.Image = CType(resources.GetObject("mnuScaleNoSaturday.Image"), System.Drawing.Image)
        Me.mnuScaleNoSaturday.Name = "mnuScaleNoSaturday"
        Me.mnuScaleNoSaturday.Size = New System.Drawing.Size(139, 22)
        Me.mnuScaleNoSaturday.Text = "No Saturday"
        '
        'mnuScaleNoSunday
        '
        Me.mnuScaleNoSunday.Image = CType(resources.GetObject("mnuScaleNoSunday.Image"), System.Drawing.Image)
        Me.mnuScaleNoSunday.Name = "mnuScaleNoSunday"
        Me.mnuScaleNoSunday.Size = New System.Drawing.Size(139, 22)
        Me.mnuScaleNoSunday.Text = "No Sunday"
        '
        'mnuScaleNoHoliday
        '
        Me.mnuScaleNoHoliday.Image = CType(resources.GetObject("mnuScaleNoHoliday.Image"), System.Drawing.Image)
        Me.mnuScaleNoHoliday.Name = "mnuScaleNoHoliday"
        Me.mnuScaleNoHoliday.Size = New System.Drawing.Size(139, 22)
        Me.mnuScaleNoHoliday.Text = "No Holiday"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(136, 6)
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSearchActivities, Me.mnuSearchBandsByName, Me.mnuSearchResourcesByName, Me.mnuSearchCombined})
        Me.SearchToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.SearchToolStripMenuItem.MergeIndex = 6
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.SearchToolStripMenuItem.Text = "Search"
        Me.SearchToolStripMenuItem.ToolTipText = "Search Activities, Bands, or Resources"
        '
        'mnuSearchActivities
        '
        Me.mnuSearchActivities.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSearchActivitiesByNumber, Me.mnuSearchActivitiesByName, Me.mnuSearchActivitiesByClass, Me.mnuSearchActivitiesByActivityID, Me.mnuSearchActivitiesByCode})
        Me.mnuSearchActivities.Image = My.Resources.Resources.TaskSearchv2
        Me.mnuSearchActivities.Name = "mnuSearchActivities"
        Me.mnuSearchActivities.Size = New System.Drawing.Size(178, 22)
        Me.mnuSearchActivities.Text = "Activities"
        '
        'mnuSearchActivitiesByNumber
        '
        Me.mnuSearchActivitiesByNumber.Image = My.Resources.Resources.DisplayTaskNumbers
        Me.mnuSearchActivitiesByNumber.Name = "mnuSearchActivitiesByNumber"
        Me.mnuSearchActivitiesByNumber.Size = New System.Drawing.Size(134, 22)
        Me.mnuSearchActivitiesByNumber.Text = "by Number"
        Me.mnuSearchActivitiesByNumber.ToolTipText = "Search and Select Activities by Activity Number"
        '
        'mnuSearchActivitiesByName
        '
        Me.mnuSearchActivitiesByName.Image = My.Resources.Resources.DisplayTaskName
        Me.mnuSearchActivitiesByName.Name = "mnuSearchActivitiesByName"
        Me.mnuSearchActivitiesByName.Size = New System.Drawing.Size(134, 22)
        Me.mnuSearchActivitiesByName.Text = "by Name"
        Me.mnuSearchActivitiesByName.ToolTipText = "Search and Select Activities By Name"
        '
        'mnuSearchActivitiesByClass
        '
        Me.mnuSearchActivitiesByClass.Image = My.Resources.Resources.PropertyClass
        Me.mnuSearchActivitiesByClass.Name = "mnuSearchActivitiesByClass"
        Me.mnuSearchActivitiesByClass.Size = New System.Drawing.Size(134, 22)
        Me.mnuSearchActivitiesByClass.Text = "by Class"
        Me.mnuSearchActivitiesByClass.ToolTipText = "Search and Select Activities by Class"
        '
        'mnuSearchActivitiesByActivityID
        '
        Me.mnuSearchActivitiesByActivityID.Image = My.Resources.Resources.TaskDisplayActivityID
        Me.mnuSearchActivitiesByActivityID.Name = "mnuSearchActivitiesByActivityID"
        Me.mnuSearchActivitiesByActivityID.Size = New System.Drawing.Size(134, 22)
        Me.mnuSearchActivitiesByActivityID.Text = "Activity ID"
        Me.mnuSearchActivitiesByActivityID.ToolTipText = "Search and Select Activities by Activity ID"
        '
        'mnuSearchActivitiesByCode
        '
        Me.mnuSearchActivitiesByCode.Image = My.Resources.Resources.TaskSearchv2
        Me.mnuSearchActivitiesByCode.Name = "mnuSearchActivitiesByCode"
        Me.mnuSearchActivitiesByCode.Size = New System.Drawing.Size(134, 22)
        Me.mnuSearchActivitiesByCode.Text = "by Code"
        Me.mnuSearchActivitiesByCode.ToolTipText = "Search and Select Activities by Activity Search Code"
        '
        'mnuSearchBandsByName
        '
        Me.mnuSearchBandsByName.Image = My.Resources.Resources.BandSearchv2
        Me.mnuSearchBandsByName.Name = "mnuSearchBandsByName"
        Me.mnuSearchBandsByName.Size = New System.Drawing.Size(178, 22)
        Me.mnuSearchBandsByName.Text = "Bands by Name"
        Me.mnuSearchBandsByName.ToolTipText = "Search and Select Bands by Name"
        '
        'mnuSearchResourcesByName
        '
        Me.mnuSearchResourcesByName.Image = My.Resources.Resources.ResourceSearch
        Me.mnuSearchResourcesByName.Name = "mnuSearchResourcesByName"
        Me.mnuSearchResourcesByName.Size = New System.Drawing.Size(178, 22)
        Me.mnuSearchResourcesByName.Text = "Resources by Name"
        Me.mnuSearchResourcesByName.ToolTipText = "Search Resources by Name"
        Me.mnuSearchResourcesByName.Visible = True
        '
        'mnuSearchCombined
        '
        Me.mnuSearchCombined.Image = My.Resources.Resources.SearchAll
        Me.mnuSearchCombined.Name = "mnuSearchCombined"
        Me.mnuSearchCombined.Size = New System.Drawing.Size(178, 22)
        Me.mnuSearchCombined.Text = "Combined Search"
        Me.mnuSearchCombined.ToolTipText = "Search Activity #, Name, Class, ID, Code, && Band Name"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpStatus, Me.mnuHelpLogFiles})
        Me.HelpToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.MatchOnly
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'mnuHelpStatus
        '
        Me.mnuHelpStatus.Name = "mnuHelpStatus"
        Me.mnuHelpStatus.Size = New System.Drawing.Size(120, 22)
        Me.mnuHelpStatus.Text = "Status"
        '
        'mnuHelpLogFiles
        '
        Me.mnuHelpLogFiles.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpLogFilesErrorMessages, Me.mnuHelpLogFilesCriticalPath})
        Me.mnuHelpLogFiles.Name = "mnuHelpLogFiles"
        Me.mnuHelpLogFiles.Size = New System.Drawing.Size(120, 22)
        Me.mnuHelpLogFiles.Text = "Log Files"
        '
        'mnuHelpLogFilesErrorMessages
        '
        Me.mnuHelpLogFilesErrorMessages.Name = "mnuHelpLogFilesErrorMessages"
        Me.mnuHelpLogFilesErrorMessages.Size = New System.Drawing.Size(153, 22)
        Me.mnuHelpLogFilesErrorMessages.Text = "Error Messages"
        '
        'mnuHelpLogFilesCriticalPath
        '
        Me.mnuHelpLogFilesCriticalPath.Name = "mnuHelpLogFilesCriticalPath"
        Me.mnuHelpLogFilesCriticalPath.Size = New System.Drawing.Size(153, 22)
        Me.mnuHelpLogFilesCriticalPath.Text = "Critical Path"
        '
        'tscChart
        '
        '
        'tscChart.BottomToolStripPanel
        '
        Me.tscChart.BottomToolStripPanel.Controls.Add(Me.ssLinkSelected)
        Me.tscChart.BottomToolStripPanel.Controls.Add(Me.ssTaskSelected)
        Me.tscChart.BottomToolStripPanel.Controls.Add(Me.ssBandSelected)
        Me.tscChart.BottomToolStripPanel.Controls.Add(Me.ssSelectedNote)
        Me.tscChart.BottomToolStripPanel.Controls.Add(Me.ssMouseAt)
        Me.tscChart.BottomToolStripPanel.Controls.Add(Me.ssCalendarSelected)
        Me.tscChart.BottomToolStripPanel.MinimumSize = New System.Drawing.Size(0, 22)
        ' Mono: as for the top panel below, the status strips' rows set the panel's height.
        Me.tscChart.BottomToolStripPanel.AutoSize = Type.GetType("Mono.Runtime") Is Nothing
        '
        'tscChart.ContentPanel
        '
        Me.tscChart.ContentPanel.Controls.Add(Me.spcChart)
        Me.tscChart.ContentPanel.Controls.Add(Me.spcCalendar)
        Me.tscChart.ContentPanel.Size = New System.Drawing.Size(957, 271)
        Me.tscChart.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'tscChart.LeftToolStripPanel
        '
        Me.tscChart.LeftToolStripPanel.Controls.Add(Me.tsTaskSnap)
        Me.tscChart.LeftToolStripPanel.Controls.Add(Me.tsPrintZones)
        Me.tscChart.Location = New System.Drawing.Point(0, 0)
        Me.tscChart.Name = "tscChart"
        '
        'tscChart.RightToolStripPanel
        '
        Me.tscChart.RightToolStripPanel.Controls.Add(Me.tsTaskPropertiesMove)
        Me.tscChart.Size = New System.Drawing.Size(1014, 606)
        Me.tscChart.TabIndex = 52
        Me.tscChart.Text = "ToolStripContainer1"
        '
        'tscChart.TopToolStripPanel
        '
        Me.tscChart.TopToolStripPanel.Controls.Add(Me.tsTaskFilters)
        Me.tscChart.TopToolStripPanel.Controls.Add(Me.tsRtbText)
        Me.tscChart.TopToolStripPanel.Controls.Add(Me.tsChartRows)
        Me.tscChart.TopToolStripPanel.Controls.Add(Me.tsChartView)
        Me.tscChart.TopToolStripPanel.Controls.Add(Me.tsLinkView)
        Me.tscChart.TopToolStripPanel.Controls.Add(Me.tsTaskView)
        Me.tscChart.TopToolStripPanel.Controls.Add(Me.tsBands)
        Me.tscChart.TopToolStripPanel.Controls.Add(Me.tsFence)
        Me.tscChart.TopToolStripPanel.Controls.Add(Me.tsChartScale)
        Me.tscChart.TopToolStripPanel.Controls.Add(Me.tsLinkType)
        Me.tscChart.TopToolStripPanel.Controls.Add(Me.tsNoteView)
        Me.tscChart.TopToolStripPanel.Controls.Add(Me.tsCriticalPath)
        ' Mono sizes an AutoSize ToolStripPanel to its visible strips flowed across its width, not to
        ' the rows it lays them out in, so strips in the rows below sit behind the chart. Without
        ' AutoSize, Mono's panel takes the height of its rows.
        Me.tscChart.TopToolStripPanel.AutoSize = Type.GetType("Mono.Runtime") Is Nothing
        '
        'ssLinkSelected
        '
        Me.ssLinkSelected.Dock = System.Windows.Forms.DockStyle.None
        Me.ssLinkSelected.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslStatusLink, Me.sslLinkID, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.sslLinkPred, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel7, Me.sslLinkSucc, Me.ToolStripStatusLabel9, Me.ToolStripStatusLabel10, Me.sslLinkLag, Me.ToolStripStatusLabel12, Me.ToolStripStatusLabel13, Me.sslLinkFreeSlack, Me.ToolStripStatusLabel18, Me.ToolStripStatusLabel21, Me.sslLinkType})
        Me.ssLinkSelected.Location = New System.Drawing.Point(0, 0)
        Me.ssLinkSelected.Name = "ssLinkSelected"
        Me.ssLinkSelected.Size = New System.Drawing.Size(1014, 22)
        Me.ssLinkSelected.TabIndex = 0
        '
        'tslStatusLink
        '
        Me.tslStatusLink.Name = "tslStatusLink"
        Me.tslStatusLink.Size = New System.Drawing.Size(32, 17)
        Me.tslStatusLink.Text = "Link:"
        '
        'sslLinkID
        '
        Me.sslLinkID.Name = "sslLinkID"
        Me.sslLinkID.Size = New System.Drawing.Size(18, 17)
        Me.sslLinkID.Text = "ID"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel3.Text = "|"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(34, 17)
        Me.ToolStripStatusLabel4.Text = "Pred:"
        '
        'sslLinkPred
        '
        Me.sslLinkPred.Name = "sslLinkPred"
        Me.sslLinkPred.Size = New System.Drawing.Size(14, 17)
        Me.sslLinkPred.Text = "#"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel6.Text = "|"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(35, 17)
        Me.ToolStripStatusLabel7.Text = "Succ:"
        '
        'sslLinkSucc
        '
        Me.sslLinkSucc.Name = "sslLinkSucc"
        Me.sslLinkSucc.Size = New System.Drawing.Size(14, 17)
        Me.sslLinkSucc.Text = "#"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel9.Text = "|"
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(29, 17)
        Me.ToolStripStatusLabel10.Text = "Lag:"
        '
        'sslLinkLag
        '
        Me.sslLinkLag.Name = "sslLinkLag"
        Me.sslLinkLag.Size = New System.Drawing.Size(14, 17)
        Me.sslLinkLag.Text = "#"
        '
        'ToolStripStatusLabel12
        '
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        Me.ToolStripStatusLabel12.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel12.Text = "|"
        '
        'ToolStripStatusLabel13
        '
        Me.ToolStripStatusLabel13.Name = "ToolStripStatusLabel13"
        Me.ToolStripStatusLabel13.Size = New System.Drawing.Size(59, 17)
        Me.ToolStripStatusLabel13.Text = "FreeSlack:"
        '
        'sslLinkFreeSlack
        '
        Me.sslLinkFreeSlack.Name = "sslLinkFreeSlack"
        Me.sslLinkFreeSlack.Size = New System.Drawing.Size(14, 17)
        Me.sslLinkFreeSlack.Text = "#"
        '
        'ToolStripStatusLabel18
        '
        Me.ToolStripStatusLabel18.Name = "ToolStripStatusLabel18"
        Me.ToolStripStatusLabel18.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel18.Text = "|"
        '
        'ToolStripStatusLabel21
        '
        Me.ToolStripStatusLabel21.Name = "ToolStripStatusLabel21"
        Me.ToolStripStatusLabel21.Size = New System.Drawing.Size(39, 17)
        Me.ToolStripStatusLabel21.Text = "Type: "
        '
        'sslLinkType
        '
        Me.sslLinkType.Name = "sslLinkType"
        Me.sslLinkType.Size = New System.Drawing.Size(14, 17)
        Me.sslLinkType.Text = "#"
        '
        'ssTaskSelected
        '
        Me.ssTaskSelected.Dock = System.Windows.Forms.DockStyle.None
        Me.ssTaskSelected.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel15, Me.sslTaskID, Me.ToolStripStatusLabel17, Me.sslTaskStart, Me.ToolStripStatusLabel20, Me.sslTaskFinish, Me.ToolStripStatusLabel23, Me.ToolStripStatusLabel24, Me.sslTaskDuration, Me.ToolStripStatusLabel26, Me.sslTaskDurationType, Me.ToolStripStatusLabel2, Me.sslTaskDurationComplete, Me.ToolStripStatusLabel8, Me.ToolStripStatusLabel27, Me.sslTaskDurationRemaining, Me.ToolStripStatusLabel5, Me.sslContraintDate, Me.sslConstraintType, Me.ToolStripStatusLabel11, Me.sslPropertyClass, Me.ToolStripStatusLabel34, Me.sslCalendar, Me.ToolStripStatusLabel14, Me.sslResources, Me.ToolStripStatusLabel44, Me.sslTaskNotes})
        Me.ssTaskSelected.Location = New System.Drawing.Point(0, 22)
        Me.ssTaskSelected.Name = "ssTaskSelected"
        Me.ssTaskSelected.Size = New System.Drawing.Size(1014, 22)
        Me.ssTaskSelected.TabIndex = 1
        '
        'ToolStripStatusLabel15
        '
        Me.ToolStripStatusLabel15.Name = "ToolStripStatusLabel15"
        Me.ToolStripStatusLabel15.Size = New System.Drawing.Size(28, 17)
        Me.ToolStripStatusLabel15.Text = "Act:"
        '
        'sslTaskID
        '
        Me.sslTaskID.Name = "sslTaskID"
        Me.sslTaskID.Size = New System.Drawing.Size(14, 17)
        Me.sslTaskID.Text = "#"
        '
        'ToolStripStatusLabel17
        '
        Me.ToolStripStatusLabel17.Name = "ToolStripStatusLabel17"
        Me.ToolStripStatusLabel17.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel17.Text = "|"
        '
        'sslTaskStart
        '
        Me.sslTaskStart.Name = "sslTaskStart"
        Me.sslTaskStart.Size = New System.Drawing.Size(14, 17)
        Me.sslTaskStart.Text = "#"
        '
        'ToolStripStatusLabel20
        '
        Me.ToolStripStatusLabel20.Name = "ToolStripStatusLabel20"
        Me.ToolStripStatusLabel20.Size = New System.Drawing.Size(12, 17)
        Me.ToolStripStatusLabel20.Text = "-"
        '
        'sslTaskFinish
        '
        Me.sslTaskFinish.Name = "sslTaskFinish"
        Me.sslTaskFinish.Size = New System.Drawing.Size(14, 17)
        Me.sslTaskFinish.Text = "#"
        '
        'ToolStripStatusLabel23
        '
        Me.ToolStripStatusLabel23.Name = "ToolStripStatusLabel23"
        Me.ToolStripStatusLabel23.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel23.Text = "|"
        '
        'ToolStripStatusLabel24
        '
        Me.ToolStripStatusLabel24.Name = "ToolStripStatusLabel24"
        Me.ToolStripStatusLabel24.Size = New System.Drawing.Size(56, 17)
        Me.ToolStripStatusLabel24.Text = "Duration:"
        '
        'sslTaskDuration
        '
        Me.sslTaskDuration.Name = "sslTaskDuration"
        Me.sslTaskDuration.Size = New System.Drawing.Size(14, 17)
        Me.sslTaskDuration.Text = "#"
        '
        'ToolStripStatusLabel26
        '
        Me.ToolStripStatusLabel26.Name = "ToolStripStatusLabel26"
        Me.ToolStripStatusLabel26.Size = New System.Drawing.Size(31, 17)
        Me.ToolStripStatusLabel26.Text = "days"
        '
        'sslTaskDurationType
        '
        Me.sslTaskDurationType.Name = "sslTaskDurationType"
        Me.sslTaskDurationType.Size = New System.Drawing.Size(14, 17)
        Me.sslTaskDurationType.Text = "#"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(71, 17)
        Me.ToolStripStatusLabel2.Text = " | Complete:"
        '
        'sslTaskDurationComplete
        '
        Me.sslTaskDurationComplete.Name = "sslTaskDurationComplete"
        Me.sslTaskDurationComplete.Size = New System.Drawing.Size(14, 17)
        Me.sslTaskDurationComplete.Text = "#"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel8.Text = "|"
        '
        'ToolStripStatusLabel27
        '
        Me.ToolStripStatusLabel27.Name = "ToolStripStatusLabel27"
        Me.ToolStripStatusLabel27.Size = New System.Drawing.Size(67, 17)
        Me.ToolStripStatusLabel27.Text = "Remaining:"
        '
        'sslTaskDurationRemaining
        '
        Me.sslTaskDurationRemaining.Name = "sslTaskDurationRemaining"
        Me.sslTaskDurationRemaining.Size = New System.Drawing.Size(14, 17)
        Me.sslTaskDurationRemaining.Text = "#"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(71, 17)
        Me.ToolStripStatusLabel5.Text = "| Constraint:"
        '
        'sslContraintDate
        '
        Me.sslContraintDate.Name = "sslContraintDate"
        Me.sslContraintDate.Size = New System.Drawing.Size(14, 17)
        Me.sslContraintDate.Text = "#"
        '
        'sslConstraintType
        '
        Me.sslConstraintType.Name = "sslConstraintType"
        Me.sslConstraintType.Size = New System.Drawing.Size(14, 17)
        Me.sslConstraintType.Text = "#"
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(43, 17)
        Me.ToolStripStatusLabel11.Text = "| Class:"
        '
        'sslPropertyClass
        '
        Me.sslPropertyClass.Name = "sslPropertyClass"
        Me.sslPropertyClass.Size = New System.Drawing.Size(14, 17)
        Me.sslPropertyClass.Text = "#"
        '
        'ToolStripStatusLabel34
        '
        Me.ToolStripStatusLabel34.Name = "ToolStripStatusLabel34"
        Me.ToolStripStatusLabel34.Size = New System.Drawing.Size(63, 17)
        Me.ToolStripStatusLabel34.Text = "| Calendar:"
        '
        'sslCalendar
        '
        Me.sslCalendar.Name = "sslCalendar"
        Me.sslCalendar.Size = New System.Drawing.Size(14, 17)
        Me.sslCalendar.Text = "#"
        '
        'ToolStripStatusLabel14
        '
        Me.ToolStripStatusLabel14.Name = "ToolStripStatusLabel14"
        Me.ToolStripStatusLabel14.Size = New System.Drawing.Size(72, 17)
        Me.ToolStripStatusLabel14.Text = "| Resources: "
        '
        'sslResources
        '
        Me.sslResources.Name = "sslResources"
        Me.sslResources.Size = New System.Drawing.Size(14, 17)
        Me.sslResources.Text = "#"
        '
        'ToolStripStatusLabel44
        '
        Me.ToolStripStatusLabel44.Name = "ToolStripStatusLabel44"
        Me.ToolStripStatusLabel44.Size = New System.Drawing.Size(50, 17)
        Me.ToolStripStatusLabel44.Text = "| Notes: "
        '
        'sslTaskNotes
        '
        Me.sslTaskNotes.Name = "sslTaskNotes"
        Me.sslTaskNotes.Size = New System.Drawing.Size(14, 17)
        Me.sslTaskNotes.Text = "#"
        '
        'ssSelectedNote
        '
        Me.ssSelectedNote.Dock = System.Windows.Forms.DockStyle.None
        Me.ssSelectedNote.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel38, Me.ssNoteID, Me.ToolStripStatusLabel42, Me.ToolStripStatusLabel59, Me.ssNoteType, Me.ToolStripStatusLabel47, Me.ToolStripStatusLabel49, Me.ssNoteOwnerID, Me.ToolStripStatusLabel51, Me.ToolStripStatusLabel52, Me.ssNoteGUID})
        Me.ssSelectedNote.Location = New System.Drawing.Point(0, 44)
        Me.ssSelectedNote.Name = "ssSelectedNote"
        Me.ssSelectedNote.Size = New System.Drawing.Size(291, 22)
        Me.ssSelectedNote.TabIndex = 5
        Me.ssSelectedNote.Visible = False
        '
        'ToolStripStatusLabel38
        '
        Me.ToolStripStatusLabel38.Name = "ToolStripStatusLabel38"
        Me.ToolStripStatusLabel38.Size = New System.Drawing.Size(36, 17)
        Me.ToolStripStatusLabel38.Text = "Note:"
        '
        'ssNoteID
        '
        Me.ssNoteID.Name = "ssNoteID"
        Me.ssNoteID.Size = New System.Drawing.Size(18, 17)
        Me.ssNoteID.Text = "ID"
        '
        'ToolStripStatusLabel42
        '
        Me.ToolStripStatusLabel42.Name = "ToolStripStatusLabel42"
        Me.ToolStripStatusLabel42.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel42.Text = "|"
        '
        'ToolStripStatusLabel59
        '
        Me.ToolStripStatusLabel59.Name = "ToolStripStatusLabel59"
        Me.ToolStripStatusLabel59.Size = New System.Drawing.Size(36, 17)
        Me.ToolStripStatusLabel59.Text = "Type:"
        '
        'ssNoteType
        '
        Me.ssNoteType.Name = "ssNoteType"
        Me.ssNoteType.Size = New System.Drawing.Size(33, 17)
        Me.ssNoteType.Text = "Type"
        '
        'ToolStripStatusLabel47
        '
        Me.ToolStripStatusLabel47.Name = "ToolStripStatusLabel47"
        Me.ToolStripStatusLabel47.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel47.Text = "|"
        '
        'ToolStripStatusLabel49
        '
        Me.ToolStripStatusLabel49.Name = "ToolStripStatusLabel49"
        Me.ToolStripStatusLabel49.Size = New System.Drawing.Size(56, 17)
        Me.ToolStripStatusLabel49.Text = "OwnerID:"
        '
        'ssNoteOwnerID
        '
        Me.ssNoteOwnerID.Name = "ssNoteOwnerID"
        Me.ssNoteOwnerID.Size = New System.Drawing.Size(14, 17)
        Me.ssNoteOwnerID.Text = "#"
        '
        'ToolStripStatusLabel51
        '
        Me.ToolStripStatusLabel51.Name = "ToolStripStatusLabel51"
        Me.ToolStripStatusLabel51.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel51.Text = "|"
        '
        'ToolStripStatusLabel52
        '
        Me.ToolStripStatusLabel52.Name = "ToolStripStatusLabel52"
        Me.ToolStripStatusLabel52.Size = New System.Drawing.Size(37, 17)
        Me.ToolStripStatusLabel52.Text = "GUID:"
        '
        'ssNoteGUID
        '
        Me.ssNoteGUID.Name = "ssNoteGUID"
        Me.ssNoteGUID.Size = New System.Drawing.Size(14, 17)
        Me.ssNoteGUID.Text = "#"
        '
        'ssBandSelected
        '
        Me.ssBandSelected.Dock = System.Windows.Forms.DockStyle.None
        Me.ssBandSelected.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel30, Me.sslBandID, Me.ToolStripStatusLabel32, Me.ToolStripStatusLabel33, Me.sslBandStart, Me.ToolStripStatusLabel35, Me.ToolStripStatusLabel36, Me.sslBandFinish, Me.ToolStripStatusLabel31, Me.sslBandSpanDays, Me.ToolStripStatusLabel16, Me.sslBandActivities, Me.ToolStripStatusLabel25, Me.sslBandLevel, Me.ToolStripStatusLabel19, Me.sslBandSubBands, Me.ToolStripStatusLabel22, Me.sslBandTotalActivities, Me.ToolStripStatusLabel1, Me.sslBandParent, Me.ToolStripStatusLabel39, Me.sslBandResources, Me.ToolStripStatusLabel50, Me.sslBandNotes})
        Me.ssBandSelected.Location = New System.Drawing.Point(0, 44)
        Me.ssBandSelected.Name = "ssBandSelected"
        Me.ssBandSelected.Size = New System.Drawing.Size(1014, 22)
        Me.ssBandSelected.TabIndex = 2
        '
        'ToolStripStatusLabel30
        '
        Me.ToolStripStatusLabel30.Name = "ToolStripStatusLabel30"
        Me.ToolStripStatusLabel30.Size = New System.Drawing.Size(37, 17)
        Me.ToolStripStatusLabel30.Text = "Band:"
        '
        'sslBandID
        '
        Me.sslBandID.Name = "sslBandID"
        Me.sslBandID.Size = New System.Drawing.Size(18, 17)
        Me.sslBandID.Text = "ID"
        '
        'ToolStripStatusLabel32
        '
        Me.ToolStripStatusLabel32.Name = "ToolStripStatusLabel32"
        Me.ToolStripStatusLabel32.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel32.Text = "|"
        '
        'ToolStripStatusLabel33
        '
        Me.ToolStripStatusLabel33.Name = "ToolStripStatusLabel33"
        Me.ToolStripStatusLabel33.Size = New System.Drawing.Size(34, 17)
        Me.ToolStripStatusLabel33.Text = "Start:"
        '
        'sslBandStart
        '
        Me.sslBandStart.Name = "sslBandStart"
        Me.sslBandStart.Size = New System.Drawing.Size(14, 17)
        Me.sslBandStart.Text = "#"
        '
        'ToolStripStatusLabel35
        '
        Me.ToolStripStatusLabel35.Name = "ToolStripStatusLabel35"
        Me.ToolStripStatusLabel35.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel35.Text = "|"
        '
        'ToolStripStatusLabel36
        '
        Me.ToolStripStatusLabel36.Name = "ToolStripStatusLabel36"
        Me.ToolStripStatusLabel36.Size = New System.Drawing.Size(41, 17)
        Me.ToolStripStatusLabel36.Text = "Finish:"
        '
        'sslBandFinish
        '
        Me.sslBandFinish.Name = "sslBandFinish"
        Me.sslBandFinish.Size = New System.Drawing.Size(14, 17)
        Me.sslBandFinish.Text = "#"
        '
        'ToolStripStatusLabel31
        '
        Me.ToolStripStatusLabel31.Name = "ToolStripStatusLabel31"
        Me.ToolStripStatusLabel31.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel31.Text = "| Span:"
        '
        'sslBandSpanDays
        '
        Me.sslBandSpanDays.Name = "sslBandSpanDays"
        Me.sslBandSpanDays.Size = New System.Drawing.Size(14, 17)
        Me.sslBandSpanDays.Text = "#"
        '
        'ToolStripStatusLabel16
        '
        Me.ToolStripStatusLabel16.Name = "ToolStripStatusLabel16"
        Me.ToolStripStatusLabel16.Size = New System.Drawing.Size(94, 17)
        Me.ToolStripStatusLabel16.Text = " days | Activities:"
        '
        'sslBandActivities
        '
        Me.sslBandActivities.Name = "sslBandActivities"
        Me.sslBandActivities.Size = New System.Drawing.Size(14, 17)
        Me.sslBandActivities.Text = "#"
        '
        'ToolStripStatusLabel25
        '
        Me.ToolStripStatusLabel25.Name = "ToolStripStatusLabel25"
        Me.ToolStripStatusLabel25.Size = New System.Drawing.Size(43, 17)
        Me.ToolStripStatusLabel25.Text = "| Level:"
        '
        'sslBandLevel
        '
        Me.sslBandLevel.Name = "sslBandLevel"
        Me.sslBandLevel.Size = New System.Drawing.Size(14, 17)
        Me.sslBandLevel.Text = "#"
        '
        'ToolStripStatusLabel19
        '
        Me.ToolStripStatusLabel19.Name = "ToolStripStatusLabel19"
        Me.ToolStripStatusLabel19.Size = New System.Drawing.Size(76, 17)
        Me.ToolStripStatusLabel19.Text = " | Sub-Bands:"
        '
        'sslBandSubBands
        '
        Me.sslBandSubBands.Name = "sslBandSubBands"
        Me.sslBandSubBands.Size = New System.Drawing.Size(14, 17)
        Me.sslBandSubBands.Text = "#"
        '
        'ToolStripStatusLabel22
        '
        Me.ToolStripStatusLabel22.Name = "ToolStripStatusLabel22"
        Me.ToolStripStatusLabel22.Size = New System.Drawing.Size(97, 17)
        Me.ToolStripStatusLabel22.Text = " | Total Activities:"
        '
        'sslBandTotalActivities
        '
        Me.sslBandTotalActivities.Name = "sslBandTotalActivities"
        Me.sslBandTotalActivities.Size = New System.Drawing.Size(14, 17)
        Me.sslBandTotalActivities.Text = "#"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(83, 17)
        Me.ToolStripStatusLabel1.Text = "|  Parent Band:"
        '
        'sslBandParent
        '
        Me.sslBandParent.Name = "sslBandParent"
        Me.sslBandParent.Size = New System.Drawing.Size(14, 17)
        Me.sslBandParent.Text = "#"
        '
        'ToolStripStatusLabel39
        '
        Me.ToolStripStatusLabel39.Name = "ToolStripStatusLabel39"
        Me.ToolStripStatusLabel39.Size = New System.Drawing.Size(72, 17)
        Me.ToolStripStatusLabel39.Text = "| Resources: "
        '
        'sslBandResources
        '
        Me.sslBandResources.Name = "sslBandResources"
        Me.sslBandResources.Size = New System.Drawing.Size(14, 17)
        Me.sslBandResources.Text = "#"
        '
        'ToolStripStatusLabel50
        '
        Me.ToolStripStatusLabel50.Name = "ToolStripStatusLabel50"
        Me.ToolStripStatusLabel50.Size = New System.Drawing.Size(50, 17)
        Me.ToolStripStatusLabel50.Text = "| Notes: "
        '
        'sslBandNotes
        '
        Me.sslBandNotes.Name = "sslBandNotes"
        Me.sslBandNotes.Size = New System.Drawing.Size(14, 17)
        Me.sslBandNotes.Text = "#"
        '
        'ssMouseAt
        '
        Me.ssMouseAt.Dock = System.Windows.Forms.DockStyle.None
        Me.ssMouseAt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel28, Me.sslMouseAtRow, Me.ToolStripStatusLabel29, Me.sslMouseAtDay, Me.ToolStripStatusLabel54, Me.ToolStripStatusLabel56, Me.sslMouseAtDayOfWeek, Me.ToolStripStatusLabel55, Me.ToolStripStatusLabel53, Me.sslMouseAtWeek, Me.sslAccountingSeparator1, Me.sslAccountingPlannedValue, Me.sslAccountingPlannedValueNumber, Me.sslAccountingSeparator2, Me.sslAccountingEarnedValue, Me.sslAccountingEarnedValueNumber, Me.sslAccountingSeparator3, Me.sslAccountingActualCost, Me.sslAccountingActualCostNumber})
        Me.ssMouseAt.Location = New System.Drawing.Point(0, 66)
        Me.ssMouseAt.Name = "ssMouseAt"
        Me.ssMouseAt.Size = New System.Drawing.Size(1014, 22)
        Me.ssMouseAt.TabIndex = 3
        '
        'ToolStripStatusLabel28
        '
        Me.ToolStripStatusLabel28.Name = "ToolStripStatusLabel28"
        Me.ToolStripStatusLabel28.Size = New System.Drawing.Size(87, 17)
        Me.ToolStripStatusLabel28.Text = "Mouse At Row:"
        '
        'sslMouseAtRow
        '
        Me.sslMouseAtRow.Name = "sslMouseAtRow"
        Me.sslMouseAtRow.Size = New System.Drawing.Size(30, 17)
        Me.sslMouseAtRow.Text = "Row"
        '
        'ToolStripStatusLabel29
        '
        Me.ToolStripStatusLabel29.Name = "ToolStripStatusLabel29"
        Me.ToolStripStatusLabel29.Size = New System.Drawing.Size(40, 17)
        Me.ToolStripStatusLabel29.Text = ", Date:"
        '
        'sslMouseAtDay
        '
        Me.sslMouseAtDay.Name = "sslMouseAtDay"
        Me.sslMouseAtDay.Size = New System.Drawing.Size(27, 17)
        Me.sslMouseAtDay.Text = "Day"
        '
        'ToolStripStatusLabel54
        '
        Me.ToolStripStatusLabel54.Name = "ToolStripStatusLabel54"
        Me.ToolStripStatusLabel54.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel54.Text = "|"
        '
        'ToolStripStatusLabel56
        '
        Me.ToolStripStatusLabel56.Name = "ToolStripStatusLabel56"
        Me.ToolStripStatusLabel56.Size = New System.Drawing.Size(30, 17)
        Me.ToolStripStatusLabel56.Text = "Day:"
        '
        'sslMouseAtDayOfWeek
        '
        Me.sslMouseAtDayOfWeek.Name = "sslMouseAtDayOfWeek"
        Me.sslMouseAtDayOfWeek.Size = New System.Drawing.Size(14, 17)
        Me.sslMouseAtDayOfWeek.Text = "#"
        '
        'ToolStripStatusLabel55
        '
        Me.ToolStripStatusLabel55.Name = "ToolStripStatusLabel55"
        Me.ToolStripStatusLabel55.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel55.Text = "|"
        '
        'ToolStripStatusLabel53
        '
        Me.ToolStripStatusLabel53.Name = "ToolStripStatusLabel53"
        Me.ToolStripStatusLabel53.Size = New System.Drawing.Size(39, 17)
        Me.ToolStripStatusLabel53.Text = "Week:"
        '
        'sslMouseAtWeek
        '
        Me.sslMouseAtWeek.Name = "sslMouseAtWeek"
        Me.sslMouseAtWeek.Size = New System.Drawing.Size(14, 17)
        Me.sslMouseAtWeek.Text = "#"
        '
        'sslAccountingSeparator1
        '
        Me.sslAccountingSeparator1.Name = "sslAccountingSeparator1"
        Me.sslAccountingSeparator1.Size = New System.Drawing.Size(10, 17)
        Me.sslAccountingSeparator1.Text = "|"
        '
        'sslAccountingPlannedValue
        '
        Me.sslAccountingPlannedValue.Name = "sslAccountingPlannedValue"
        Me.sslAccountingPlannedValue.Size = New System.Drawing.Size(85, 17)
        Me.sslAccountingPlannedValue.Text = "Planned Value:"
        '
        'sslAccountingPlannedValueNumber
        '
        Me.sslAccountingPlannedValueNumber.Name = "sslAccountingPlannedValueNumber"
        Me.sslAccountingPlannedValueNumber.Size = New System.Drawing.Size(14, 17)
        Me.sslAccountingPlannedValueNumber.Text = "#"
        '
        'sslAccountingSeparator2
        '
        Me.sslAccountingSeparator2.Name = "sslAccountingSeparator2"
        Me.sslAccountingSeparator2.Size = New System.Drawing.Size(10, 17)
        Me.sslAccountingSeparator2.Text = "|"
        '
        'sslAccountingEarnedValue
        '
        Me.sslAccountingEarnedValue.Name = "sslAccountingEarnedValue"
        Me.sslAccountingEarnedValue.Size = New System.Drawing.Size(78, 17)
        Me.sslAccountingEarnedValue.Text = "Earned Value:"
        '
        'sslAccountingEarnedValueNumber
        '
        Me.sslAccountingEarnedValueNumber.Name = "sslAccountingEarnedValueNumber"
        Me.sslAccountingEarnedValueNumber.Size = New System.Drawing.Size(14, 17)
        Me.sslAccountingEarnedValueNumber.Text = "#"
        '
        'sslAccountingSeparator3
        '
        Me.sslAccountingSeparator3.Name = "sslAccountingSeparator3"
        Me.sslAccountingSeparator3.Size = New System.Drawing.Size(10, 17)
        Me.sslAccountingSeparator3.Text = "|"
        '
        'sslAccountingActualCost
        '
        Me.sslAccountingActualCost.Name = "sslAccountingActualCost"
        Me.sslAccountingActualCost.Size = New System.Drawing.Size(71, 17)
        Me.sslAccountingActualCost.Text = "Actual Cost:"
        '
        'sslAccountingActualCostNumber
        '
        Me.sslAccountingActualCostNumber.Name = "sslAccountingActualCostNumber"
        Me.sslAccountingActualCostNumber.Size = New System.Drawing.Size(14, 17)
        Me.sslAccountingActualCostNumber.Text = "#"
        '
        'ssCalendarSelected
        '
        Me.ssCalendarSelected.Dock = System.Windows.Forms.DockStyle.None
        Me.ssCalendarSelected.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblCalendar, Me.ssCalID, Me.ToolStripStatusLabel46, Me.ssCalName, Me.ToolStripStatusLabel37, Me.lblCalStart, Me.ssCalStart, Me.ToolStripStatusLabel40, Me.ToolStripStatusLabel41, Me.ssCalFinish, Me.ToolStripStatusLabel43, Me.ssCalSpanDays, Me.ToolStripStatusLabel48, Me.ssCalWorkDays, Me.ToolStripStatusLabel45})
        Me.ssCalendarSelected.Location = New System.Drawing.Point(0, 88)
        Me.ssCalendarSelected.Name = "ssCalendarSelected"
        Me.ssCalendarSelected.Size = New System.Drawing.Size(1014, 22)
        Me.ssCalendarSelected.TabIndex = 4
        '
        'lblCalendar
        '
        Me.lblCalendar.Name = "lblCalendar"
        Me.lblCalendar.Size = New System.Drawing.Size(57, 17)
        Me.lblCalendar.Text = "Calendar:"
        '
        'ssCalID
        '
        Me.ssCalID.Name = "ssCalID"
        Me.ssCalID.Size = New System.Drawing.Size(18, 17)
        Me.ssCalID.Text = "ID"
        '
        'ToolStripStatusLabel46
        '
        Me.ToolStripStatusLabel46.Name = "ToolStripStatusLabel46"
        Me.ToolStripStatusLabel46.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel46.Text = "|"
        '
        'ssCalName
        '
        Me.ssCalName.Name = "ssCalName"
        Me.ssCalName.Size = New System.Drawing.Size(39, 17)
        Me.ssCalName.Text = "Name"
        '
        'ToolStripStatusLabel37
        '
        Me.ToolStripStatusLabel37.Name = "ToolStripStatusLabel37"
        Me.ToolStripStatusLabel37.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel37.Text = "|"
        '
        'lblCalStart
        '
        Me.lblCalStart.Name = "lblCalStart"
        Me.lblCalStart.Size = New System.Drawing.Size(34, 17)
        Me.lblCalStart.Text = "Start:"
        '
        'ssCalStart
        '
        Me.ssCalStart.Name = "ssCalStart"
        Me.ssCalStart.Size = New System.Drawing.Size(14, 17)
        Me.ssCalStart.Text = "#"
        '
        'ToolStripStatusLabel40
        '
        Me.ToolStripStatusLabel40.Name = "ToolStripStatusLabel40"
        Me.ToolStripStatusLabel40.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel40.Text = "|"
        '
        'ToolStripStatusLabel41
        '
        Me.ToolStripStatusLabel41.Name = "ToolStripStatusLabel41"
        Me.ToolStripStatusLabel41.Size = New System.Drawing.Size(41, 17)
        Me.ToolStripStatusLabel41.Text = "Finish:"
        '
        'ssCalFinish
        '
        Me.ssCalFinish.Name = "ssCalFinish"
        Me.ssCalFinish.Size = New System.Drawing.Size(14, 17)
        Me.ssCalFinish.Text = "#"
        '
        'ToolStripStatusLabel43
        '
        Me.ToolStripStatusLabel43.Name = "ToolStripStatusLabel43"
        Me.ToolStripStatusLabel43.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel43.Text = "| Span:"
        '
        'ssCalSpanDays
        '
        Me.ssCalSpanDays.Name = "ssCalSpanDays"
        Me.ssCalSpanDays.Size = New System.Drawing.Size(14, 17)
        Me.ssCalSpanDays.Text = "#"
        '
        'ToolStripStatusLabel48
        '
        Me.ToolStripStatusLabel48.Name = "ToolStripStatusLabel48"
        Me.ToolStripStatusLabel48.Size = New System.Drawing.Size(74, 17)
        Me.ToolStripStatusLabel48.Text = " days | Work:"
        '
        'ssCalWorkDays
        '
        Me.ssCalWorkDays.Name = "ssCalWorkDays"
        Me.ssCalWorkDays.Size = New System.Drawing.Size(14, 17)
        Me.ssCalWorkDays.Text = "#"
        '
        'ToolStripStatusLabel45
        '
        Me.ToolStripStatusLabel45.Name = "ToolStripStatusLabel45"
        Me.ToolStripStatusLabel45.Size = New System.Drawing.Size(34, 17)
        Me.ToolStripStatusLabel45.Text = " days"
        '
        'spcChart
        '
        Me.spcChart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spcChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spcChart.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.spcChart.IsSplitterFixed = True
        Me.spcChart.Location = New System.Drawing.Point(0, 66)
        Me.spcChart.Name = "spcChart"
        '
        'spcChart.Panel1
        '
        Me.spcChart.Panel1.Controls.Add(Me.tbrChartRowHeight)
        Me.spcChart.Panel1MinSize = 20
        '
        'spcChart.Panel2
        '
        Me.spcChart.Panel2.Controls.Add(Me.spcChartResources)
        Me.spcChart.Size = New System.Drawing.Size(957, 205)
        Me.spcChart.SplitterDistance = 21
        Me.spcChart.SplitterWidth = 2
        Me.spcChart.TabIndex = 46
        '
        'tbrChartRowHeight
        '
        Me.tbrChartRowHeight.ContextMenuStrip = Me.cmuRowHeight
        Me.tbrChartRowHeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbrChartRowHeight.Location = New System.Drawing.Point(0, 0)
        Me.tbrChartRowHeight.Margin = New System.Windows.Forms.Padding(2)
        Me.tbrChartRowHeight.Maximum = 99
        Me.tbrChartRowHeight.Minimum = 10
        Me.tbrChartRowHeight.Name = "tbrChartRowHeight"
        Me.tbrChartRowHeight.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbrChartRowHeight.Size = New System.Drawing.Size(19, 203)
        Me.tbrChartRowHeight.TabIndex = 1
        Me.tbrChartRowHeight.TabStop = False
        Me.tbrChartRowHeight.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbrChartRowHeight.Value = 25
        '
        'cmuRowHeight
        '
        Me.cmuRowHeight.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KeyInRowHeightToolStripMenuItem})
        Me.cmuRowHeight.Name = "cmuRowHeight"
        Me.cmuRowHeight.Size = New System.Drawing.Size(174, 26)
        '
        'KeyInRowHeightToolStripMenuItem
        '
        Me.KeyInRowHeightToolStripMenuItem.Name = "KeyInRowHeightToolStripMenuItem"
        Me.KeyInRowHeightToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.KeyInRowHeightToolStripMenuItem.Text = "Key-In Row Height"
        '
        'spcChartResources
        '
        Me.spcChartResources.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spcChartResources.Location = New System.Drawing.Point(0, 0)
        Me.spcChartResources.Name = "spcChartResources"
        Me.spcChartResources.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcChartResources.Panel1
        '
        Me.spcChartResources.Panel1.Controls.Add(Me.txtTaskName)
        Me.spcChartResources.Panel1.Controls.Add(Me.pnlRichTextBox)
        Me.spcChartResources.Panel1.Controls.Add(Me.pbxChart)
        Me.spcChartResources.Panel1.Controls.Add(Me.hsBarChart)
        Me.spcChartResources.Panel1.Controls.Add(Me.vsBarChart)
        '
        'spcChartResources.Panel2
        '
        Me.spcChartResources.Panel2.Controls.Add(Me.vsBarResources)
        Me.spcChartResources.Panel2.Controls.Add(Me.pbxResources)
        Me.spcChartResources.Size = New System.Drawing.Size(932, 203)
        Me.spcChartResources.SplitterDistance = 86
        Me.spcChartResources.TabIndex = 23
        '
        'txtTaskName
        '
        Me.txtTaskName.BackColor = System.Drawing.SystemColors.Info
        Me.txtTaskName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaskName.Location = New System.Drawing.Point(63, 70)
        Me.txtTaskName.Multiline = True
        Me.txtTaskName.Name = "txtTaskName"
        Me.txtTaskName.Size = New System.Drawing.Size(112, 18)
        Me.txtTaskName.TabIndex = 18
        Me.txtTaskName.TabStop = False
        Me.txtTaskName.Visible = False
        '
        'pnlRichTextBox
        '
        Me.pnlRichTextBox.Controls.Add(Me.rtbText)
        Me.pnlRichTextBox.Controls.Add(Me.tbRichText)
        Me.pnlRichTextBox.Location = New System.Drawing.Point(393, 33)
        Me.pnlRichTextBox.Name = "pnlRichTextBox"
        Me.pnlRichTextBox.Size = New System.Drawing.Size(318, 100)
        Me.pnlRichTextBox.TabIndex = 23
        Me.pnlRichTextBox.Visible = False
        '
        'rtbText
        '
        Me.rtbText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbText.Location = New System.Drawing.Point(0, 25)
        Me.rtbText.Name = "rtbText"
        Me.rtbText.Size = New System.Drawing.Size(318, 75)
        Me.rtbText.TabIndex = 19
        Me.rtbText.Text = ""
        '
        'tbRichText
        '
        Me.tbRichText.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tbRichText.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbRtfScale, Me.ToolStripSeparator46, Me.tbRtfFont, Me.tbRtfColor, Me.ToolStripSeparator47, Me.tbRtfLeft, Me.tbRtfCenter, Me.tbRtfRight, Me.ToolStripSeparator48, Me.tbRtfBold, Me.tbRtfItalics, Me.tbRtfUnderline})
        Me.tbRichText.Location = New System.Drawing.Point(0, 0)
        Me.tbRichText.Name = "tbRichText"
        Me.tbRichText.Size = New System.Drawing.Size(318, 25)
        Me.tbRichText.TabIndex = 55
        Me.tbRichText.Text = "ToolStrip1"
        '
        'tbRtfScale
        '
        Me.tbRtfScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    End Sub

End Class
