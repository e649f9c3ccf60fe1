Partial Class frmChart
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChart))
        '
        'mnuViewChartCalendar
        '
        Me.mnuViewChartCalendar.Size = New System.Drawing.Size(121, 22)
        Me.mnuViewChartCalendar.Text = "Calendar"
        Me.mnuViewChartCalendar.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.mnuViewChartCalendar.ToolTipText = "Calendar Items To Display"
        '
        'mnuViewChartCalendarSaturdays
        '
        Me.mnuViewChartCalendarSaturdays.Image = My.Resources.Resources.NoSat16
        Me.mnuViewChartCalendarSaturdays.Name = "mnuViewChartCalendarSaturdays"
        Me.mnuViewChartCalendarSaturdays.Size = New System.Drawing.Size(180, 22)
        Me.mnuViewChartCalendarSaturdays.Text = "Saturdays"
        Me.mnuViewChartCalendarSaturdays.ToolTipText = "Do Not Display Saturdays"
        '
        'mnuViewChartCalendarSundays
        '
        Me.mnuViewChartCalendarSundays.Image = My.Resources.Resources.NoSun16
        Me.mnuViewChartCalendarSundays.Name = "mnuViewChartCalendarSundays"
        Me.mnuViewChartCalendarSundays.Size = New System.Drawing.Size(180, 22)
        Me.mnuViewChartCalendarSundays.Text = "Sundays"
        Me.mnuViewChartCalendarSundays.ToolTipText = "Do not Display Sundays"
        '
        'mnuViewChartCalendarHolidays
        '
        Me.mnuViewChartCalendarHolidays.Image = My.Resources.Resources.NoHol16
        Me.mnuViewChartCalendarHolidays.Name = "mnuViewChartCalendarHolidays"
        Me.mnuViewChartCalendarHolidays.Size = New System.Drawing.Size(180, 22)
        Me.mnuViewChartCalendarHolidays.Text = "Holidays"
        Me.mnuViewChartCalendarHolidays.ToolTipText = "Do Not Display Holidays"
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(177, 6)
        '
        'mnuViewChartCalendarLinesNoWork
        '
        Me.mnuViewChartCalendarLinesNoWork.Checked = True
        Me.mnuViewChartCalendarLinesNoWork.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuViewChartCalendarLinesNoWork.Image = CType(resources.GetObject("mnuViewChartCalendarLinesNoWork.Image"), System.Drawing.Image)
        Me.mnuViewChartCalendarLinesNoWork.Name = "mnuViewChartCalendarLinesNoWork"
        Me.mnuViewChartCalendarLinesNoWork.Size = New System.Drawing.Size(180, 22)
        Me.mnuViewChartCalendarLinesNoWork.Text = "No Work Vert Hatch"
        Me.mnuViewChartCalendarLinesNoWork.ToolTipText = "Display a vertical grid for non-working days"
        '
        'mnuViewChartCalendarLinesDay
        '
        Me.mnuViewChartCalendarLinesDay.Checked = True
        Me.mnuViewChartCalendarLinesDay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuViewChartCalendarLinesDay.Image = CType(resources.GetObject("mnuViewChartCalendarLinesDay.Image"), System.Drawing.Image)
        Me.mnuViewChartCalendarLinesDay.Name = "mnuViewChartCalendarLinesDay"
        Me.mnuViewChartCalendarLinesDay.Size = New System.Drawing.Size(180, 22)
        Me.mnuViewChartCalendarLinesDay.Text = "Day Lines"
        Me.mnuViewChartCalendarLinesDay.ToolTipText = "Display vertical lines for each Day"
        '
        'mnuViewChartCalendarLinesWeek
        '
        Me.mnuViewChartCalendarLinesWeek.Checked = True
        Me.mnuViewChartCalendarLinesWeek.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuViewChartCalendarLinesWeek.Image = CType(resources.GetObject("mnuViewChartCalendarLinesWeek.Image"), System.Drawing.Image)
        Me.mnuViewChartCalendarLinesWeek.Name = "mnuViewChartCalendarLinesWeek"
        Me.mnuViewChartCalendarLinesWeek.Size = New System.Drawing.Size(180, 22)
        Me.mnuViewChartCalendarLinesWeek.Text = "Week Lines"
        Me.mnuViewChartCalendarLinesWeek.ToolTipText = "Display vertical lines for each Week"
        '
        'mnuViewChartCalendarLinesQuarter
        '
        Me.mnuViewChartCalendarLinesQuarter.Checked = True
        Me.mnuViewChartCalendarLinesQuarter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuViewChartCalendarLinesQuarter.Image = CType(resources.GetObject("mnuViewChartCalendarLinesQuarter.Image"), System.Drawing.Image)
        Me.mnuViewChartCalendarLinesQuarter.Name = "mnuViewChartCalendarLinesQuarter"
        Me.mnuViewChartCalendarLinesQuarter.Size = New System.Drawing.Size(180, 22)
        Me.mnuViewChartCalendarLinesQuarter.Text = "Quarter Lines"
        Me.mnuViewChartCalendarLinesQuarter.ToolTipText = "Display vertical lines for each Quarter"
        '
        'mnuViewChartCalendarLinesMonth
        '
        Me.mnuViewChartCalendarLinesMonth.Checked = True
        Me.mnuViewChartCalendarLinesMonth.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuViewChartCalendarLinesMonth.Image = CType(resources.GetObject("mnuViewChartCalendarLinesMonth.Image"), System.Drawing.Image)
        Me.mnuViewChartCalendarLinesMonth.Name = "mnuViewChartCalendarLinesMonth"
        Me.mnuViewChartCalendarLinesMonth.Size = New System.Drawing.Size(180, 22)
        Me.mnuViewChartCalendarLinesMonth.Text = "Month Lines"
        Me.mnuViewChartCalendarLinesMonth.ToolTipText = "Display  vertical lines for each Month"
        '
        'mnuViewChartCalendarLinesYear
        '
        Me.mnuViewChartCalendarLinesYear.Checked = True
        Me.mnuViewChartCalendarLinesYear.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuViewChartCalendarLinesYear.Image = CType(resources.GetObject("mnuViewChartCalendarLinesYear.Image"), System.Drawing.Image)
        Me.mnuViewChartCalendarLinesYear.Name = "mnuViewChartCalendarLinesYear"
        Me.mnuViewChartCalendarLinesYear.Size = New System.Drawing.Size(180, 22)
        Me.mnuViewChartCalendarLinesYear.Text = "Year Lines"
        Me.mnuViewChartCalendarLinesYear.ToolTipText = "Display vertical  lines for each year"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(118, 6)
        '
        'mnuViewChartRow
        '
        Me.mnuViewChartRow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuViewChartRow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewChartRowBackgroundStripes, Me.mnuViewChartRowBandSummaryBackground, Me.mnuViewChartRowNumbers, Me.mnuViewChartRowBandNames})
        Me.mnuViewChartRow.Name = "mnuViewChartRow"
        Me.mnuViewChartRow.Size = New System.Drawing.Size(121, 22)
        Me.mnuViewChartRow.Text = "Row"
        Me.mnuViewChartRow.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.mnuViewChartRow.ToolTipText = "Row Items To Display"
        '
        'mnuViewChartRowBackgroundStripes
        '
        Me.mnuViewChartRowBackgroundStripes.Image = My.Resources.Resources.BandRowBackgroundStripes16
        Me.mnuViewChartRowBackgroundStripes.Name = "mnuViewChartRowBackgroundStripes"
        Me.mnuViewChartRowBackgroundStripes.Size = New System.Drawing.Size(222, 22)
        Me.mnuViewChartRowBackgroundStripes.Text = "Background Stripes"
        Me.mnuViewChartRowBackgroundStripes.ToolTipText = "Display background stripes to help visualize rows"
        '
        'mnuViewChartRowBandSummaryBackground
        '
        Me.mnuViewChartRowBandSummaryBackground.Image = My.Resources.Resources.BandSummaryTaskBackground
        Me.mnuViewChartRowBandSummaryBackground.Name = "mnuViewChartRowBandSummaryBackground"
        Me.mnuViewChartRowBandSummaryBackground.Size = New System.Drawing.Size(222, 22)
        Me.mnuViewChartRowBandSummaryBackground.Text = "Band Summary Background"
        Me.mnuViewChartRowBandSummaryBackground.ToolTipText = "Display a Background color for all rows containing Bands"
        '
        'mnuViewChartRowNumbers
        '
        Me.mnuViewChartRowNumbers.Image = My.Resources.Resources.DisplayChartRowNumbers
        Me.mnuViewChartRowNumbers.Name = "mnuViewChartRowNumbers"
        Me.mnuViewChartRowNumbers.Size = New System.Drawing.Size(222, 22)
        Me.mnuViewChartRowNumbers.Text = "Numbers"
        Me.mnuViewChartRowNumbers.ToolTipText = "Display Row Numbers"
        '
        'mnuViewChartRowBandNames
        '
        Me.mnuViewChartRowBandNames.Image = My.Resources.Resources.DisplayBandNamesOnRows
        Me.mnuViewChartRowBandNames.Name = "mnuViewChartRowBandNames"
        Me.mnuViewChartRowBandNames.Size = New System.Drawing.Size(222, 22)
        Me.mnuViewChartRowBandNames.Text = "Band Names"
        Me.mnuViewChartRowBandNames.ToolTipText = "Display Band Names at the beginning of the Row"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(118, 6)
        '
        'mnuViewChartBand
        '
        Me.mnuViewChartBand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuViewChartBand.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewChartBandSummaryBars, Me.mnuViewChartBandLineToParent, Me.mnuViewChartBandName, Me.mnuViewChartBandNumber, Me.mnuViewChartBandWbsID, Me.mnuViewChartBandHideCompleted})
        Me.mnuViewChartBand.Name = "mnuViewChartBand"
        Me.mnuViewChartBand.Size = New System.Drawing.Size(121, 22)
        Me.mnuViewChartBand.Text = "Band"
        Me.mnuViewChartBand.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.mnuViewChartBand.ToolTipText = "Band Items To Display"
        '
        'mnuViewChartBandSummaryBars
        '
        Me.mnuViewChartBandSummaryBars.Image = My.Resources.Resources.DisplayBandSummaryTasks16v2
        Me.mnuViewChartBandSummaryBars.Name = "mnuViewChartBandSummaryBars"
        Me.mnuViewChartBandSummaryBars.Size = New System.Drawing.Size(161, 22)
        Me.mnuViewChartBandSummaryBars.Text = "Summary Bars"
        Me.mnuViewChartBandSummaryBars.ToolTipText = "Display a band summary task bar"
        '
        'mnuViewChartBandLineToParent
        '
        Me.mnuViewChartBandLineToParent.Image = My.Resources.Resources.BandDisplayBarToParent
        Me.mnuViewChartBandLineToParent.Name = "mnuViewChartBandLineToParent"
        Me.mnuViewChartBandLineToParent.Size = New System.Drawing.Size(161, 22)
        Me.mnuViewChartBandLineToParent.Text = "Line to Parent"
        Me.mnuViewChartBandLineToParent.ToolTipText = "Display a Line between Parent Bands & Sub-Bands"
        '
        'mnuViewChartBandName
        '
        Me.mnuViewChartBandName.Image = My.Resources.Resources.BandDisplayNames
        Me.mnuViewChartBandName.Name = "mnuViewChartBandName"
        Me.mnuViewChartBandName.Size = New System.Drawing.Size(161, 22)
        Me.mnuViewChartBandName.Text = "Name"
        Me.mnuViewChartBandName.ToolTipText = "Display Band Names"
        '
        'mnuViewChartBandNumber
        '
        Me.mnuViewChartBandNumber.Image = My.Resources.Resources.BandDisplayNumbers
        Me.mnuViewChartBandNumber.Name = "mnuViewChartBandNumber"
        Me.mnuViewChartBandNumber.Size = New System.Drawing.Size(161, 22)
        Me.mnuViewChartBandNumber.Text = "Number"
        Me.mnuViewChartBandNumber.ToolTipText = "Display Band Numbers"
        '
        'mnuViewChartBandWbsID
        '
        Me.mnuViewChartBandWbsID.Image = My.Resources.Resources.BandDisplayWbsId
        Me.mnuViewChartBandWbsID.Name = "mnuViewChartBandWbsID"
        Me.mnuViewChartBandWbsID.Size = New System.Drawing.Size(161, 22)
        Me.mnuViewChartBandWbsID.Text = "WBS ID"
        Me.mnuViewChartBandWbsID.ToolTipText = "Display the Band Work Breakdown Structure ID"
        '
        'mnuViewChartBandHideCompleted
        '
        Me.mnuViewChartBandHideCompleted.Image = My.Resources.Resources.BandHideCompleted
        Me.mnuViewChartBandHideCompleted.Name = "mnuViewChartBandHideCompleted"
        Me.mnuViewChartBandHideCompleted.Size = New System.Drawing.Size(161, 22)
        Me.mnuViewChartBandHideCompleted.Text = "Hide Completed"
        Me.mnuViewChartBandHideCompleted.ToolTipText = "Do not display Bands with All Activities Completed"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(118, 6)
        '
        'mnuViewChartActivity
        '
        Me.mnuViewChartActivity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuViewChartActivity.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewChartActivityName, Me.mnuViewChartActivityNumber, Me.mnuViewChartActivityID, Me.mnuViewChartActivityProgress, Me.mnuViewChartActivityCompleted, Me.mnuViewChartActivityMilestones, Me.mnuViewChartActivityHiddenWorkDays, Me.mnuViewChartActivityTotalFloat, Me.mnuViewChartActivityTrendEnabled})
        Me.mnuViewChartActivity.Name = "mnuViewChartActivity"
        Me.mnuViewChartActivity.Size = New System.Drawing.Size(121, 22)
        Me.mnuViewChartActivity.Text = "Activity"
        Me.mnuViewChartActivity.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.mnuViewChartActivity.ToolTipText = "Activity Items To Display"
        '
        'mnuViewChartActivityName
        '
        Me.mnuViewChartActivityName.Image = My.Resources.Resources.DisplayTaskName
        Me.mnuViewChartActivityName.Name = "mnuViewChartActivityName"
        Me.mnuViewChartActivityName.Size = New System.Drawing.Size(172, 22)
        Me.mnuViewChartActivityName.Text = "Name"
        Me.mnuViewChartActivityName.ToolTipText = "Display Activity Names"
        '
        'mnuViewChartActivityNumber
        '
        Me.mnuViewChartActivityNumber.Image = My.Resources.Resources.DisplayTaskNumbers
        Me.mnuViewChartActivityNumber.Name = "mnuViewChartActivityNumber"
        Me.mnuViewChartActivityNumber.Size = New System.Drawing.Size(172, 22)
        Me.mnuViewChartActivityNumber.Text = "Number"
        Me.mnuViewChartActivityNumber.ToolTipText = "Display Activity Numbers"
        '
        'mnuViewChartActivityID
        '
        Me.mnuViewChartActivityID.Image = My.Resources.Resources.TaskDisplayActivityID
        Me.mnuViewChartActivityID.Name = "mnuViewChartActivityID"
        Me.mnuViewChartActivityID.Size = New System.Drawing.Size(172, 22)
        Me.mnuViewChartActivityID.Text = "Activity ID"
        Me.mnuViewChartActivityID.ToolTipText = "Display Activity ID"
        '
        'mnuViewChartActivityProgress
        '
        Me.mnuViewChartActivityProgress.Image = My.Resources.Resources.DisplayTaskProgress1
        Me.mnuViewChartActivityProgress.Name = "mnuViewChartActivityProgress"
        Me.mnuViewChartActivityProgress.Size = New System.Drawing.Size(172, 22)
        Me.mnuViewChartActivityProgress.Text = "Progress"
        Me.mnuViewChartActivityProgress.ToolTipText = "Display Activity Progress"
        '
        'mnuViewChartActivityCompleted
        '
        Me.mnuViewChartActivityCompleted.Image = My.Resources.Resources.DisplayCompletedTasks
        Me.mnuViewChartActivityCompleted.Name = "mnuViewChartActivityCompleted"
        Me.mnuViewChartActivityCompleted.Size = New System.Drawing.Size(172, 22)
        Me.mnuViewChartActivityCompleted.Text = "Completed"
        Me.mnuViewChartActivityCompleted.ToolTipText = "Display Completed Activities"
        '
        'mnuViewChartActivityMilestones
        '
        Me.mnuViewChartActivityMilestones.Image = My.Resources.Resources.DisplayMilestoneTasks
        Me.mnuViewChartActivityMilestones.Name = "mnuViewChartActivityMilestones"
        Me.mnuViewChartActivityMilestones.Size = New System.Drawing.Size(172, 22)
        Me.mnuViewChartActivityMilestones.Text = "Milestones"
        Me.mnuViewChartActivityMilestones.ToolTipText = "Display Milestones"
        '
        'mnuViewChartActivityHiddenWorkDays
        '
        Me.mnuViewChartActivityHiddenWorkDays.Image = My.Resources.Resources.TaskHiddenWorkDays
        Me.mnuViewChartActivityHiddenWorkDays.Name = "mnuViewChartActivityHiddenWorkDays"
        Me.mnuViewChartActivityHiddenWorkDays.Size = New System.Drawing.Size(172, 22)
        Me.mnuViewChartActivityHiddenWorkDays.Text = "Hidden Work Days"
        Me.mnuViewChartActivityHiddenWorkDays.ToolTipText = "Display below the Activity Bar when a workday is hidden"
        '
        'mnuViewChartActivityTotalFloat
        '
        Me.mnuViewChartActivityTotalFloat.Image = My.Resources.Resources.DisplayTotalFloat
        Me.mnuViewChartActivityTotalFloat.Name = "mnuViewChartActivityTotalFloat"
        Me.mnuViewChartActivityTotalFloat.Size = New System.Drawing.Size(172, 22)
        Me.mnuViewChartActivityTotalFloat.Text = "Total Float"
        Me.mnuViewChartActivityTotalFloat.ToolTipText = "Display the most recent calculated Total Float for each Activity"
        '
        'mnuViewChartActivityTrendEnabled
        '
        Me.mnuViewChartActivityTrendEnabled.Name = "mnuViewChartActivityTrendEnabled"
        Me.mnuViewChartActivityTrendEnabled.Size = New System.Drawing.Size(172, 22)
        Me.mnuViewChartActivityTrendEnabled.Text = "Trend Enabled"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(118, 6)
        '
        'mnuViewChartLink
        '
        Me.mnuViewChartLink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuViewChartLink.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewChartLinkAll, Me.mnuViewChartLinkInSelectedBand, Me.mnuViewChartLinkExitingSelectedBand, Me.mnuViewChartLinkForSelectedActivity, Me.tscDisplayLinksFSLimit})
        Me.mnuViewChartLink.Name = "mnuViewChartLink"
        Me.mnuViewChartLink.Size = New System.Drawing.Size(121, 22)
        Me.mnuViewChartLink.Text = "Link"
        Me.mnuViewChartLink.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.mnuViewChartLink.ToolTipText = "Link Items To Display"
        '
        'mnuViewChartLinkAll
        '
        Me.mnuViewChartLinkAll.Image = My.Resources.Resources.LinkLinesViewAll
        Me.mnuViewChartLinkAll.Name = "mnuViewChartLinkAll"
        Me.mnuViewChartLinkAll.Size = New System.Drawing.Size(190, 22)
        Me.mnuViewChartLinkAll.Text = "All"
        Me.mnuViewChartLinkAll.ToolTipText = "Display All Relationships"
        '
        'mnuViewChartLinkInSelectedBand
        '
        Me.mnuViewChartLinkInSelectedBand.Image = My.Resources.Resources.LinkLinesViewInBand
        Me.mnuViewChartLinkInSelectedBand.Name = "mnuViewChartLinkInSelectedBand"
        Me.mnuViewChartLinkInSelectedBand.Size = New System.Drawing.Size(190, 22)
        Me.mnuViewChartLinkInSelectedBand.Text = "In Selected Band"
        Me.mnuViewChartLinkInSelectedBand.ToolTipText = "Only Display Relationsihips for the Selected Band"
        '
        'mnuViewChartLinkExitingSelectedBand
        '
        Me.mnuViewChartLinkExitingSelectedBand.Image = My.Resources.Resources.LinkLinesViewExitingBand
        Me.mnuViewChartLinkExitingSelectedBand.Name = "mnuViewChartLinkExitingSelectedBand"
        Me.mnuViewChartLinkExitingSelectedBand.Size = New System.Drawing.Size(190, 22)
        Me.mnuViewChartLinkExitingSelectedBand.Text = "Exiting Selected Band"
        Me.mnuViewChartLinkExitingSelectedBand.ToolTipText = "Only Display Relationships that exit the selected Band"
        '
        'mnuViewChartLinkForSelectedActivity
        '
        Me.mnuViewChartLinkForSelectedActivity.Image = My.Resources.Resources.ShowTaskLinks1
        Me.mnuViewChartLinkForSelectedActivity.Name = "mnuViewChartLinkForSelectedActivity"
        Me.mnuViewChartLinkForSelectedActivity.Size = New System.Drawing.Size(190, 22)
        Me.mnuViewChartLinkForSelectedActivity.Text = "For Selected Activity"
        Me.mnuViewChartLinkForSelectedActivity.ToolTipText = "Only Display Relationships for the Selected Activity"
        '
        'tscDisplayLinksFSLimit
        '
        Me.tscDisplayLinksFSLimit.Items.AddRange(New Object() {"All", "<2", "<3", "<4", "<5", "<10", "<15", "<30", "<60", "<90", "<120", "<180", "<365"})
        Me.tscDisplayLinksFSLimit.MaxDropDownItems = 14
        Me.tscDisplayLinksFSLimit.MaxLength = 25
        Me.tscDisplayLinksFSLimit.Name = "tscDisplayLinksFSLimit"
        Me.tscDisplayLinksFSLimit.Size = New System.Drawing.Size(130, 23)
        Me.tscDisplayLinksFSLimit.Tag = "0"
        Me.tscDisplayLinksFSLimit.Text = "Free Slack Limit"
        Me.tscDisplayLinksFSLimit.ToolTipText = "Only Display Relationships that have Free Slack Less than the FS Limit"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.MergeIndex = 4
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(195, 6)
        '
        'mnuViewTable
        '
        Me.mnuViewTable.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuViewTable.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewTableCalendars, Me.mnuViewTableBands, Me.mnuViewTableTasks, Me.mnuViewTableLinks, Me.mnuViewTableResourcesAssigned, Me.mnuViewTableImpactedActivities, Me.mnuViewTableTasksModified, Me.mnuViewTableShadowProject, Me.mnuViewTableAccountingCost, Me.mnuViewTableBandEarnedValue, Me.mnuViewTableAccountingByDate})
        Me.mnuViewTable.Image = My.Resources.Resources.TableHS
        Me.mnuViewTable.MergeIndex = 5
        Me.mnuViewTable.Name = "mnuViewTable"
        Me.mnuViewTable.Size = New System.Drawing.Size(198, 22)
        Me.mnuViewTable.Text = "Table"
        Me.mnuViewTable.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.mnuViewTable.ToolTipText = "Display Data Tables"
        '
        'mnuViewTableCalendars
        '
        Me.mnuViewTableCalendars.Name = "mnuViewTableCalendars"
        Me.mnuViewTableCalendars.Size = New System.Drawing.Size(206, 22)
        Me.mnuViewTableCalendars.Text = "Calendars"
        '
        'mnuViewTableBands
        '
        Me.mnuViewTableBands.Name = "mnuViewTableBands"
        Me.mnuViewTableBands.Size = New System.Drawing.Size(206, 22)
        Me.mnuViewTableBands.Text = "Bands"
        Me.mnuViewTableBands.ToolTipText = "View a Table of All Bands"
        '
        'mnuViewTableTasks
        '
        Me.mnuViewTableTasks.Name = "mnuViewTableTasks"
        Me.mnuViewTableTasks.Size = New System.Drawing.Size(206, 22)
        Me.mnuViewTableTasks.Text = "Activities"
        Me.mnuViewTableTasks.ToolTipText = "View a table of all Activities"
        '
        'mnuViewTableLinks
        '
        Me.mnuViewTableLinks.Name = "mnuViewTableLinks"
        Me.mnuViewTableLinks.Size = New System.Drawing.Size(206, 22)
        Me.mnuViewTableLinks.Text = "Links"
        Me.mnuViewTableLinks.ToolTipText = "View a table of all Relationships"
        '
        'mnuViewTableResourcesAssigned
        '
        Me.mnuViewTableResourcesAssigned.Name = "mnuViewTableResourcesAssigned"
        Me.mnuViewTableResourcesAssigned.Size = New System.Drawing.Size(206, 22)
        Me.mnuViewTableResourcesAssigned.Text = "Resources"
        '
        'mnuViewTableImpactedActivities
        '
        Me.mnuViewTableImpactedActivities.Name = "mnuViewTableImpactedActivities"
        Me.mnuViewTableImpactedActivities.Size = New System.Drawing.Size(206, 22)
        Me.mnuViewTableImpactedActivities.Text = "Impacted Activities"
        Me.mnuViewTableImpactedActivities.ToolTipText = "View a Table of all Impacted Activities"
        '
        'mnuViewTableTasksModified
        '
        Me.mnuViewTableTasksModified.Name = "mnuViewTableTasksModified"
        Me.mnuViewTableTasksModified.Size = New System.Drawing.Size(206, 22)
        Me.mnuViewTableTasksModified.Text = "Modified Activities"
        Me.mnuViewTableTasksModified.ToolTipText = "View a Table of all Activities Modified after a specified date"
        '
        'mnuViewTableShadowProject
        '
        Me.mnuViewTableShadowProject.Name = "mnuViewTableShadowProject"
        Me.mnuViewTableShadowProject.Size = New System.Drawing.Size(206, 22)
        Me.mnuViewTableShadowProject.Text = "Shadow Project"
        '
        'mnuViewTableAccountingCost
        '
        Me.mnuViewTableAccountingCost.Name = "mnuViewTableAccountingCost"
        Me.mnuViewTableAccountingCost.Size = New System.Drawing.Size(206, 22)
        Me.mnuViewTableAccountingCost.Text = "Cost Accounting"
        '
        'mnuViewTableBandEarnedValue
        '
        Me.mnuViewTableBandEarnedValue.Name = "mnuViewTableBandEarnedValue"
        Me.mnuViewTableBandEarnedValue.Size = New System.Drawing.Size(206, 22)
        Me.mnuViewTableBandEarnedValue.Text = "Band Earned Value"
        '
        'mnuViewTableAccountingByDate
        '
        Me.mnuViewTableAccountingByDate.Name = "mnuViewTableAccountingByDate"
        Me.mnuViewTableAccountingByDate.Size = New System.Drawing.Size(206, 22)
        Me.mnuViewTableAccountingByDate.Text = "Cost Accounting by Date"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.MergeIndex = 6
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(195, 6)
        '
        'mnuViewToolbars
        '
        Me.mnuViewToolbars.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuViewToolbars.MergeIndex = 7
        Me.mnuViewToolbars.Name = "mnuViewToolbars"
        Me.mnuViewToolbars.Size = New System.Drawing.Size(198, 22)
        Me.mnuViewToolbars.Text = "Toolbars"
        Me.mnuViewToolbars.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.mnuViewToolbars.ToolTipText = "Select Toolbars"
        '
        'ToolStripSeparator44
        '
        Me.ToolStripSeparator44.MergeIndex = 9
        Me.ToolStripSeparator44.Name = "ToolStripSeparator44"
        Me.ToolStripSeparator44.Size = New System.Drawing.Size(195, 6)
        '
        'mnuViewResources
        '
        Me.mnuViewResources.Image = My.Resources.Resources.ResourceDisplay
        Me.mnuViewResources.MergeIndex = 10
        Me.mnuViewResources.Name = "mnuViewResources"
        Me.mnuViewResources.Size = New System.Drawing.Size(198, 22)
        Me.mnuViewResources.Text = "Resources..."
        Me.mnuViewResources.ToolTipText = "View Resources"
        '
        'mnuViewUsersAuthorized
        '
        Me.mnuViewUsersAuthorized.Image = CType(resources.GetObject("mnuViewUsersAuthorized.Image"), System.Drawing.Image)
        Me.mnuViewUsersAuthorized.Name = "mnuViewUsersAuthorized"
        Me.mnuViewUsersAuthorized.Size = New System.Drawing.Size(198, 22)
        Me.mnuViewUsersAuthorized.Text = "Authorized Users"
        Me.mnuViewUsersAuthorized.Visible = False
        '
        'mnuViewAccountingCost
        '
        Me.mnuViewAccountingCost.Image = My.Resources.Resources.CostAccounting
        Me.mnuViewAccountingCost.Name = "mnuViewAccountingCost"
        Me.mnuViewAccountingCost.Size = New System.Drawing.Size(198, 22)
        Me.mnuViewAccountingCost.Text = "Cost Accounting Graph"
        Me.mnuViewAccountingCost.ToolTipText = "Display Activity Accounting Values Graph"
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewReportShadow, Me.mnuViewAccountingReport, Me.AccountingGraphToolStripMenuItem, Me.mnuViewActivityReport, Me.mnuViewReportCalendar, Me.mnuViewReportResourceAssignments, Me.mnuViewReportTrendData, Me.mnuViewReportTrendDataGraph})
        Me.ReportsToolStripMenuItem.Image = My.Resources.Resources.Journal
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.ReportsToolStripMenuItem.Text = "Report"
        '
        'mnuViewReportShadow
        '
        Me.mnuViewReportShadow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActivitiesToolStripMenuItem, Me.BandsToolStripMenuItem})
        Me.mnuViewReportShadow.Name = "mnuViewReportShadow"
        Me.mnuViewReportShadow.Size = New System.Drawing.Size(193, 22)
        Me.mnuViewReportShadow.Text = "Shadow Report"
        '
        'ActivitiesToolStripMenuItem
        '
        Me.ActivitiesToolStripMenuItem.Name = "ActivitiesToolStripMenuItem"
        Me.ActivitiesToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.ActivitiesToolStripMenuItem.Text = "Activities"
        '
        'BandsToolStripMenuItem
        '
        Me.BandsToolStripMenuItem.Name = "BandsToolStripMenuItem"
        Me.BandsToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.BandsToolStripMenuItem.Text = "Bands"
        '
        'mnuViewAccountingReport
        '
        Me.mnuViewAccountingReport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewReportAccountingByBandActivity, Me.mnuViewReportAccountingByWeek, Me.mnuViewReportAccountingByMonth, Me.mnuViewReportAccountingByQuarter, Me.mnuViewReportAccountingByYear})
        Me.mnuViewAccountingReport.Name = "mnuViewAccountingReport"
        Me.mnuViewAccountingReport.Size = New System.Drawing.Size(193, 22)
        Me.mnuViewAccountingReport.Text = "Accounting Report"
        '
        'mnuViewReportAccountingByBandActivity
        '
        Me.mnuViewReportAccountingByBandActivity.Name = "mnuViewReportAccountingByBandActivity"
        Me.mnuViewReportAccountingByBandActivity.Size = New System.Drawing.Size(162, 22)
        Me.mnuViewReportAccountingByBandActivity.Text = "By Band/Activity"
        '
        'mnuViewReportAccountingByWeek
        '
        Me.mnuViewReportAccountingByWeek.Name = "mnuViewReportAccountingByWeek"
        Me.mnuViewReportAccountingByWeek.Size = New System.Drawing.Size(162, 22)
        Me.mnuViewReportAccountingByWeek.Text = "By Week"
        '
        'mnuViewReportAccountingByMonth
        '
        Me.mnuViewReportAccountingByMonth.Name = "mnuViewReportAccountingByMonth"
        Me.mnuViewReportAccountingByMonth.Size = New System.Drawing.Size(162, 22)
        Me.mnuViewReportAccountingByMonth.Text = "By Month"
        '
        'mnuViewReportAccountingByQuarter
        '
        Me.mnuViewReportAccountingByQuarter.Name = "mnuViewReportAccountingByQuarter"
        Me.mnuViewReportAccountingByQuarter.Size = New System.Drawing.Size(162, 22)
        Me.mnuViewReportAccountingByQuarter.Text = "By Quarter"
        '
        'mnuViewReportAccountingByYear
        '
        Me.mnuViewReportAccountingByYear.Name = "mnuViewReportAccountingByYear"
        Me.mnuViewReportAccountingByYear.Size = New System.Drawing.Size(162, 22)
        Me.mnuViewReportAccountingByYear.Text = "By Year"
        '
        'AccountingGraphToolStripMenuItem
        '
        Me.AccountingGraphToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewReportAccountingByQuarterGraph, Me.mnuViewReportAccountingCumByQuarterGraph})
        Me.AccountingGraphToolStripMenuItem.Name = "AccountingGraphToolStripMenuItem"
        Me.AccountingGraphToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.AccountingGraphToolStripMenuItem.Text = "Accounting Graph"
        '
        'mnuViewReportAccountingByQuarterGraph
        '
        Me.mnuViewReportAccountingByQuarterGraph.Name = "mnuViewReportAccountingByQuarterGraph"
        Me.mnuViewReportAccountingByQuarterGraph.Size = New System.Drawing.Size(188, 22)
        Me.mnuViewReportAccountingByQuarterGraph.Text = "By Quarter - Qtr Tot"
        '
        'mnuViewReportAccountingCumByQuarterGraph
        '
        Me.mnuViewReportAccountingCumByQuarterGraph.Name = "mnuViewReportAccountingCumByQuarterGraph"
        Me.mnuViewReportAccountingCumByQuarterGraph.Size = New System.Drawing.Size(188, 22)
        Me.mnuViewReportAccountingCumByQuarterGraph.Text = "By Quarter - Cum Tot"
        '
        'mnuViewActivityReport
        '
        Me.mnuViewActivityReport.Name = "mnuViewActivityReport"
        Me.mnuViewActivityReport.Size = New System.Drawing.Size(193, 22)
        Me.mnuViewActivityReport.Text = "Activity Report"
        '
        'mnuViewReportCalendar
        '
        Me.mnuViewReportCalendar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewReportCalendarDetails, Me.mnuViewReportCalendarAssignments})
        Me.mnuViewReportCalendar.Name = "mnuViewReportCalendar"
        Me.mnuViewReportCalendar.Size = New System.Drawing.Size(193, 22)
        Me.mnuViewReportCalendar.Text = "Calendar Report"
        '
        'mnuViewReportCalendarDetails
        '
        Me.mnuViewReportCalendarDetails.Name = "mnuViewReportCalendarDetails"
        Me.mnuViewReportCalendarDetails.Size = New System.Drawing.Size(192, 22)
        Me.mnuViewReportCalendarDetails.Text = "Calendar Details"
        Me.mnuViewReportCalendarDetails.ToolTipText = "Report Workdays, Holidays, and Non-Workdays"
        '
        'mnuViewReportCalendarAssignments
        '
        Me.mnuViewReportCalendarAssignments.Name = "mnuViewReportCalendarAssignments"
        Me.mnuViewReportCalendarAssignments.Size = New System.Drawing.Size(192, 22)
        Me.mnuViewReportCalendarAssignments.Text = "Calendar Assignments"
        Me.mnuViewReportCalendarAssignments.ToolTipText = "Report Activities and Classes Assigned to Calendars"
        '
        'mnuViewReportResourceAssignments
        '
        Me.mnuViewReportResourceAssignments.Name = "mnuViewReportResourceAssignments"
        Me.mnuViewReportResourceAssignments.Size = New System.Drawing.Size(193, 22)
        Me.mnuViewReportResourceAssignments.Text = "Resource Assignments"
        '
        'mnuViewReportTrendData
        '
        Me.mnuViewReportTrendData.Name = "mnuViewReportTrendData"
        Me.mnuViewReportTrendData.Size = New System.Drawing.Size(193, 22)
        Me.mnuViewReportTrendData.Text = "Trend Data Report"
        Me.mnuViewReportTrendData.ToolTipText = "Create a Trend Data Report show the Scheduled Finishes versus Data Dates you have" & _
            " saved for Trend Enabled Milestones, Activities, and Bands"
        '
        'mnuViewReportTrendDataGraph
        '
        Me.mnuViewReportTrendDataGraph.Name = "mnuViewReportTrendDataGraph"
        Me.mnuViewReportTrendDataGraph.Size = New System.Drawing.Size(193, 22)
        Me.mnuViewReportTrendDataGraph.Text = "Trend Data Graph"
        Me.mnuViewReportTrendDataGraph.ToolTipText = "Create a Trend Data Graph show the Scheduled Finishes versus Data Dates you have s" & _
            "aved for Trend Enabled Milestones, Activities, and Bands"
        '
        'PasteCalendarsToolStripMenuItem
        '
        Me.PasteCalendarsToolStripMenuItem.Name = "PasteCalendarsToolStripMenuItem"
        Me.PasteCalendarsToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.PasteCalendarsToolStripMenuItem.Text = "PasteCalendars"
        '
        'ChartToolStripMenuItem
        '
        Me.ChartToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuChartDisplay, Me.mnuChartDefault, Me.mnuChartSnaps, Me.mnuChartLink, Me.mnuChartTask})
        Me.ChartToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.ChartToolStripMenuItem.MergeIndex = 4
        Me.ChartToolStripMenuItem.Name = "ChartToolStripMenuItem"
        Me.ChartToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ChartToolStripMenuItem.Text = "Chart"
        '
        'mnuChartDisplay
        '
        Me.mnuChartDisplay.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuChartDisplayNoWorkVerticalHatch, Me.mnuChartDisplayDayLines, Me.mnuChartDisplayWeekLines, Me.mnuChartDisplayMonthLines, Me.mnuChartDisplayQuarterLines, Me.mnuChartDisplayYearLines, Me.mnuChartDisplayMarkerLineAnchors, Me.ToolStripSeparator21, Me.mnuChartDisplayPrintZones, Me.ToolStripSeparator5, Me.mnuChartRowBackgroundStripes, Me.mnuChartDisplayBandSummaryTasks, Me.mnuChartDisplayBandSummaryTaskBackgroundColor, Me.ToolStripSeparator11, Me.mnuChartMaintainIntegrityPredecessors, Me.mnuChartMaintainIntegritySuccessors, Me.mnuAllowStartedTaskMove, Me.mnuChartDisplayOnTaskMoveMaintainWorkDuration})
        Me.mnuChartDisplay.Name = "mnuChartDisplay"
        Me.mnuChartDisplay.Size = New System.Drawing.Size(114, 22)
        Me.mnuChartDisplay.Text = "Display"
        '
        'mnuChartDisplayNoWorkVerticalHatch
        '
        Me.mnuChartDisplayNoWorkVerticalHatch.Image = CType(resources.GetObject("mnuChartDisplayNoWorkVerticalHatch.Image"), System.Drawing.Image)
        Me.mnuChartDisplayNoWorkVerticalHatch.Name = "mnuChartDisplayNoWorkVerticalHatch"
        Me.mnuChartDisplayNoWorkVerticalHatch.Size = New System.Drawing.Size(237, 22)
        Me.mnuChartDisplayNoWorkVerticalHatch.Text = "No Work Vert Hatch"
        Me.mnuChartDisplayNoWorkVerticalHatch.ToolTipText = "Display a vertical grid for non-working days"
        '
        'mnuChartDisplayDayLines
        '
        Me.mnuChartDisplayDayLines.Image = CType(resources.GetObject("mnuChartDisplayDayLines.Image"), System.Drawing.Image)
        Me.mnuChartDisplayDayLines.Name = "mnuChartDisplayDayLines"
        Me.mnuChartDisplayDayLines.Size = New System.Drawing.Size(237, 22)
        Me.mnuChartDisplayDayLines.Text = "Day Lines"
        Me.mnuChartDisplayDayLines.ToolTipText = "Display vertical lines for each Day"
        '
        'mnuChartDisplayWeekLines
        '
        Me.mnuChartDisplayWeekLines.Image = CType(resources.GetObject("mnuChartDisplayWeekLines.Image"), System.Drawing.Image)
        Me.mnuChartDisplayWeekLines.Name = "mnuChartDisplayWeekLines"
        Me.mnuChartDisplayWeekLines.Size = New System.Drawing.Size(237, 22)
        Me.mnuChartDisplayWeekLines.Text = "Week Lines"
        Me.mnuChartDisplayWeekLines.ToolTipText = "Display vertical lines for each Week"
        '
        'mnuChartDisplayMonthLines
        '
        Me.mnuChartDisplayMonthLines.Image = CType(resources.GetObject("mnuChartDisplayMonthLines.Image"), System.Drawing.Image)
        Me.mnuChartDisplayMonthLines.Name = "mnuChartDisplayMonthLines"
        Me.mnuChartDisplayMonthLines.Size = New System.Drawing.Size(237, 22)
        Me.mnuChartDisplayMonthLines.Text = "Month Lines"
        Me.mnuChartDisplayMonthLines.ToolTipText = "Display  vertical lines for each Month"
        '
        'mnuChartDisplayQuarterLines
        '
        Me.mnuChartDisplayQuarterLines.Image = CType(resources.GetObject("mnuChartDisplayQuarterLines.Image"), System.Drawing.Image)
        Me.mnuChartDisplayQuarterLines.Name = "mnuChartDisplayQuarterLines"
        Me.mnuChartDisplayQuarterLines.Size = New System.Drawing.Size(237, 22)
        Me.mnuChartDisplayQuarterLines.Text = "Quarter Lines"
        Me.mnuChartDisplayQuarterLines.ToolTipText = "Display vertical lines for each Quarter"
        '
        'mnuChartDisplayYearLines
        '
        Me.mnuChartDisplayYearLines.Image = CType(resources.GetObject("mnuChartDisplayYearLines.Image"), System.Drawing.Image)
        Me.mnuChartDisplayYearLines.Name = "mnuChartDisplayYearLines"
        Me.mnuChartDisplayYearLines.Size = New System.Drawing.Size(237, 22)
        Me.mnuChartDisplayYearLines.Text = "Year Lines"
        Me.mnuChartDisplayYearLines.ToolTipText = "Display vertical  lines for each year"
        '
        'mnuChartDisplayMarkerLineAnchors
        '
        Me.mnuChartDisplayMarkerLineAnchors.Image = My.Resources.Resources.DisplayMarkerLineAnchorLines
        Me.mnuChartDisplayMarkerLineAnchors.Name = "mnuChartDisplayMarkerLineAnchors"
        Me.mnuChartDisplayMarkerLineAnchors.Size = New System.Drawing.Size(237, 22)
        Me.mnuChartDisplayMarkerLineAnchors.Text = "Marker Line Anchors"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(234, 6)
        '
        'mnuChartDisplayPrintZones
        '
        Me.mnuChartDisplayPrintZones.Image = CType(resources.GetObject("mnuChartDisplayPrintZones.Image"), System.Drawing.Image)
        Me.mnuChartDisplayPrintZones.Name = "mnuChartDisplayPrintZones"
        Me.mnuChartDisplayPrintZones.Size = New System.Drawing.Size(237, 22)
        Me.mnuChartDisplayPrintZones.Text = "Print Zones"
        Me.mnuChartDisplayPrintZones.ToolTipText = "Toggles the Display of Print Zones (if created)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(234, 6)
        '
        'mnuChartRowBackgroundStripes
        '
        Me.mnuChartRowBackgroundStripes.Image = My.Resources.Resources.BandRowBackgroundStripes16
        Me.mnuChartRowBackgroundStripes.Name = "mnuChartRowBackgroundStripes"
        Me.mnuChartRowBackgroundStripes.Size = New System.Drawing.Size(237, 22)
        Me.mnuChartRowBackgroundStripes.Text = "Band Row Background"
        Me.mnuChartRowBackgroundStripes.ToolTipText = "Display background stripes to help visualize rows"
        '
        'mnuChartDisplayBandSummaryTasks
        '
        Me.mnuChartDisplayBandSummaryTasks.Image = My.Resources.Resources.DisplayBandSummaryTasks16v2
        Me.mnuChartDisplayBandSummaryTasks.Name = "mnuChartDisplayBandSummaryTasks"
        Me.mnuChartDisplayBandSummaryTasks.Size = New System.Drawing.Size(237, 22)
        Me.mnuChartDisplayBandSummaryTasks.Text = "Band Summary"
        Me.mnuChartDisplayBandSummaryTasks.ToolTipText = "Display a band summary task bar"
        '
        'mnuChartDisplayBandSummaryTaskBackgroundColor
        '
        Me.mnuChartDisplayBandSummaryTaskBackgroundColor.Image = My.Resources.Resources.BandSummaryTaskBackground
        Me.mnuChartDisplayBandSummaryTaskBackgroundColor.Name = "mnuChartDisplayBandSummaryTaskBackgroundColor"
        Me.mnuChartDisplayBandSummaryTaskBackgroundColor.Size = New System.Drawing.Size(237, 22)
        Me.mnuChartDisplayBandSummaryTaskBackgroundColor.Text = "Band Summary Background"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(234, 6)
        '
        'mnuChartMaintainIntegrityPredecessors
        '
        Me.mnuChartMaintainIntegrityPredecessors.Image = CType(resources.GetObject("mnuChartMaintainIntegrityPredecessors.Image"), System.Drawing.Image)
        Me.mnuChartMaintainIntegrityPredecessors.Name = "mnuChartMaintainIntegrityPredecessors"
        Me.mnuChartMaintainIntegrityPredecessors.Size = New System.Drawing.Size(237, 22)
        Me.mnuChartMaintainIntegrityPredecessors.Text = "Maintain Pred Integrity"
        Me.mnuChartMaintainIntegrityPredecessors.ToolTipText = "Keep all predecessor tasks in relative position to moved task"
        '
        'mnuChartMaintainIntegritySuccessors
        '
        Me.mnuChartMaintainIntegritySuccessors.Image = CType(resources.GetObject("mnuChartMaintainIntegritySuccessors.Image"), System.Drawing.Image)
        Me.mnuChartMaintainIntegritySuccessors.Name = "mnuChartMaintainIntegritySuccessors"
        Me.mnuChartMaintainIntegritySuccessors.Size = New System.Drawing.Size(237, 22)
        Me.mnuChartMaintainIntegritySuccessors.Text = "Maintain Succ Integrity"
        Me.mnuChartMaintainIntegritySuccessors.ToolTipText = "Keep all successors in relative position to moved task"
        '
        'mnuAllowStartedTaskMove
        '
        Me.mnuAllowStartedTaskMove.Image = My.Resources.Resources.AllowStartedTaskMove
        Me.mnuAllowStartedTaskMove.Name = "mnuAllowStartedTaskMove"
        Me.mnuAllowStartedTaskMove.Size = New System.Drawing.Size(237, 22)
        Me.mnuAllowStartedTaskMove.Text = "Allow Started Activity To Move"
        Me.mnuAllowStartedTaskMove.ToolTipText = "Allow Tasks that have activity to be moved to a new start / finish date keeping th" & _
            "e current duration"
        '
        'mnuChartDisplayOnTaskMoveMaintainWorkDuration
        '
        Me.mnuChartDisplayOnTaskMoveMaintainWorkDuration.Image = My.Resources.Resources.OnTaskMoveMaintainDuration1
        Me.mnuChartDisplayOnTaskMoveMaintainWorkDuration.Name = "mnuChartDisplayOnTaskMoveMaintainWorkDuration"
        Me.mnuChartDisplayOnTaskMoveMaintainWorkDuration.Size = New System.Drawing.Size(237, 22)
        Me.mnuChartDisplayOnTaskMoveMaintainWorkDuration.Text = "On Move Maintain Duration"
        '
        'mnuChartDefault
        '
        Me.mnuChartDefault.Name = "mnuChartDefault"
        Me.mnuChartDefault.Size = New System.Drawing.Size(114, 22)
        Me.mnuChartDefault.Text = "Default"
        '
        'mnuChartSnaps
        '
        Me.mnuChartSnaps.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuChartSnapsWorkDays, Me.mnuChartSnapsCalendar})
        Me.mnuChartSnaps.Name = "mnuChartSnaps"
        Me.mnuChartSnaps.Size = New System.Drawing.Size(114, 22)
        Me.mnuChartSnaps.Text = "Snaps"
        '
        'mnuChartSnapsWorkDays
        '
        Me.mnuChartSnapsWorkDays.Image = My.Resources.Resources.NoStartFinishOnNonWorkday
        Me.mnuChartSnapsWorkDays.Name = "mnuChartSnapsWorkDays"
        Me.mnuChartSnapsWorkDays.Size = New System.Drawing.Size(130, 22)
        Me.mnuChartSnapsWorkDays.Text = "Work Days"
        '
        'mnuChartSnapsCalendar
        '
        Me.mnuChartSnapsCalendar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuChartSnapsCalendarYear, Me.mnuChartSnapsCalendarQuarter, Me.mnuChartSnapsCalendarMonth, Me.mnuChartSnapsCalendarWeek, Me.mnuChartSnapsCalendarDay, Me.mnuChartSnapsCalendarHour, Me.mnuChartSnapsCalendarMinute, Me.mnuChartSnapsCalendarSecond})
        Me.mnuChartSnapsCalendar.Name = "mnuChartSnapsCalendar"
        Me.mnuChartSnapsCalendar.Size = New System.Drawing.Size(130, 22)
        Me.mnuChartSnapsCalendar.Text = "Calendar"
        '
        'mnuChartSnapsCalendarYear
        '
        Me.mnuChartSnapsCalendarYear.Image = My.Resources.Resources.SnapToYear
        Me.mnuChartSnapsCalendarYear.Name = "mnuChartSnapsCalendarYear"
        Me.mnuChartSnapsCalendarYear.Size = New System.Drawing.Size(114, 22)
        Me.mnuChartSnapsCalendarYear.Text = "Year"
        '
        'mnuChartSnapsCalendarQuarter
        '
        Me.mnuChartSnapsCalendarQuarter.Image = My.Resources.Resources.SnapToQuarter
        Me.mnuChartSnapsCalendarQuarter.Name = "mnuChartSnapsCalendarQuarter"
        Me.mnuChartSnapsCalendarQuarter.Size = New System.Drawing.Size(114, 22)
        Me.mnuChartSnapsCalendarQuarter.Text = "Quarter"
        '
        'mnuChartSnapsCalendarMonth
        '
        Me.mnuChartSnapsCalendarMonth.Image = My.Resources.Resources.SnapToMonth
        Me.mnuChartSnapsCalendarMonth.Name = "mnuChartSnapsCalendarMonth"
        Me.mnuChartSnapsCalendarMonth.Size = New System.Drawing.Size(114, 22)
        Me.mnuChartSnapsCalendarMonth.Text = "Month"
        '
        'mnuChartSnapsCalendarWeek
        '
        Me.mnuChartSnapsCalendarWeek.Image = My.Resources.Resources.SnapToWeek
        Me.mnuChartSnapsCalendarWeek.Name = "mnuChartSnapsCalendarWeek"
        Me.mnuChartSnapsCalendarWeek.Size = New System.Drawing.Size(114, 22)
        Me.mnuChartSnapsCalendarWeek.Text = "Week"
        '
        'mnuChartSnapsCalendarDay
        '
        Me.mnuChartSnapsCalendarDay.Image = My.Resources.Resources.SnapToDay
        Me.mnuChartSnapsCalendarDay.Name = "mnuChartSnapsCalendarDay"
        Me.mnuChartSnapsCalendarDay.Size = New System.Drawing.Size(114, 22)
        Me.mnuChartSnapsCalendarDay.Text = "Day"
        '
        'mnuChartSnapsCalendarHour
        '
        Me.mnuChartSnapsCalendarHour.Image = My.Resources.Resources.SnapToHour
        Me.mnuChartSnapsCalendarHour.Name = "mnuChartSnapsCalendarHour"
        Me.mnuChartSnapsCalendarHour.Size = New System.Drawing.Size(114, 22)
        Me.mnuChartSnapsCalendarHour.Text = "Hour"
        '
        'mnuChartSnapsCalendarMinute
        '
        Me.mnuChartSnapsCalendarMinute.Image = My.Resources.Resources.SnapToMinute
        Me.mnuChartSnapsCalendarMinute.Name = "mnuChartSnapsCalendarMinute"
        Me.mnuChartSnapsCalendarMinute.Size = New System.Drawing.Size(114, 22)
        Me.mnuChartSnapsCalendarMinute.Text = "Minute"
        '
        'mnuChartSnapsCalendarSecond
        '
        Me.mnuChartSnapsCalendarSecond.Image = My.Resources.Resources.SnapToSecond
        Me.mnuChartSnapsCalendarSecond.Name = "mnuChartSnapsCalendarSecond"
        Me.mnuChartSnapsCalendarSecond.Size = New System.Drawing.Size(114, 22)
        Me.mnuChartSnapsCalendarSecond.Text = "Second"
        '
        'mnuChartLink
        '
        Me.mnuChartLink.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuChartLinkType})
        Me.mnuChartLink.Name = "mnuChartLink"
        Me.mnuChartLink.Size = New System.Drawing.Size(114, 22)
        Me.mnuChartLink.Text = "Link"
        '
        'mnuChartLinkType
        '
        Me.mnuChartLinkType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuChartLinkTypeFF, Me.mnuChartLinkTypeFS, Me.mnuChartLinkTypeSF, Me.mnuChartLinkTypeSS})
        Me.mnuChartLinkType.Image = My.Resources.Resources.LinkTypeFS16
        Me.mnuChartLinkType.Name = "mnuChartLinkType"
        Me.mnuChartLinkType.Size = New System.Drawing.Size(125, 22)
        Me.mnuChartLinkType.Text = "Link Type"
        '
        'mnuChartLinkTypeFF
        '
        Me.mnuChartLinkTypeFF.Image = My.Resources.Resources.LinkTypeFF16
        Me.mnuChartLinkTypeFF.Name = "mnuChartLinkTypeFF"
        Me.mnuChartLinkTypeFF.Size = New System.Drawing.Size(156, 22)
        Me.mnuChartLinkTypeFF.Tag = "0"
        Me.mnuChartLinkTypeFF.Text = "Finish To Finish"
        '
        'mnuChartLinkTypeFS
        '
        Me.mnuChartLinkTypeFS.Image = My.Resources.Resources.LinkTypeFS16
        Me.mnuChartLinkTypeFS.Name = "mnuChartLinkTypeFS"
        Me.mnuChartLinkTypeFS.Size = New System.Drawing.Size(156, 22)
        Me.mnuChartLinkTypeFS.Tag = "1"
        Me.mnuChartLinkTypeFS.Text = "Finish To Start"
        '
        'mnuChartLinkTypeSF
        '
        Me.mnuChartLinkTypeSF.Image = My.Resources.Resources.LinkTypeSF16
        Me.mnuChartLinkTypeSF.Name = "mnuChartLinkTypeSF"
        Me.mnuChartLinkTypeSF.Size = New System.Drawing.Size(156, 22)
        Me.mnuChartLinkTypeSF.Tag = "2"
        Me.mnuChartLinkTypeSF.Text = "Start To Finish"
        '
        'mnuChartLinkTypeSS
        '
        Me.mnuChartLinkTypeSS.Image = My.Resources.Resources.LinkTypeSS16
        Me.mnuChartLinkTypeSS.Name = "mnuChartLinkTypeSS"
        Me.mnuChartLinkTypeSS.Size = New System.Drawing.Size(156, 22)
        Me.mnuChartLinkTypeSS.Tag = "3"
        Me.mnuChartLinkTypeSS.Text = "Start To Start"
        '
        'mnuChartTask
        '
        Me.mnuChartTask.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuChartActivityClass, Me.mnuChartActivityBand, Me.mnuChartActivityDurationType, Me.mnuChartActivityNameQuickEdit, Me.mnuChartActivityNoteQuickEdit})
        Me.mnuChartTask.Name = "mnuChartTask"
        Me.mnuChartTask.Size = New System.Drawing.Size(114, 22)
        Me.mnuChartTask.Text = "Activity"
        '
        'mnuChartActivityClass
        '
        Me.mnuChartActivityClass.Image = My.Resources.Resources.PropertyClass
        Me.mnuChartActivityClass.Name = "mnuChartActivityClass"
        Me.mnuChartActivityClass.Size = New System.Drawing.Size(208, 22)
        Me.mnuChartActivityClass.Text = "Class"
        Me.mnuChartActivityClass.ToolTipText = "Change the Class for Selected Activities"
        '
        'mnuChartActivityBand
        '
        Me.mnuChartActivityBand.Image = My.Resources.Resources.Band
        Me.mnuChartActivityBand.Name = "mnuChartActivityBand"
        Me.mnuChartActivityBand.Size = New System.Drawing.Size(208, 22)
        Me.mnuChartActivityBand.Text = "Band"
        Me.mnuChartActivityBand.ToolTipText = "Change the Band for Selected Activities"
    End Sub
End Class
