Partial Class frmChart
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChart))
        '
        'cmuChartInsert
        '
        Me.cmuChartInsert.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmuChartCalendarRow, Me.cmuChartInsertRow, Me.cmuChartInsertImageFile, Me.cmuChartInsetDalreliaFile})
        Me.cmuChartInsert.Name = "cmuChartInsert"
        Me.cmuChartInsert.Size = New System.Drawing.Size(210, 22)
        Me.cmuChartInsert.Text = "Insert..."
        '
        'cmuChartCalendarRow
        '
        Me.cmuChartCalendarRow.Image = My.Resources.Resources.CalendarAddToRow1
        Me.cmuChartCalendarRow.Name = "cmuChartCalendarRow"
        Me.cmuChartCalendarRow.Size = New System.Drawing.Size(152, 22)
        Me.cmuChartCalendarRow.Text = "Calendar Row"
        Me.cmuChartCalendarRow.ToolTipText = "Add a calendar to the selected row"
        '
        'cmuChartInsertRow
        '
        Me.cmuChartInsertRow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmuChartInsertRow1, Me.cmuChartInsertRow2, Me.cmuChartInsertRow3, Me.cmuChartInsertRow4, Me.cmuChartInsertRow5})
        Me.cmuChartInsertRow.Image = My.Resources.Resources.RowInsert3
        Me.cmuChartInsertRow.Name = "cmuChartInsertRow"
        Me.cmuChartInsertRow.Size = New System.Drawing.Size(152, 22)
        Me.cmuChartInsertRow.Text = "Chart Row"
        Me.cmuChartInsertRow.ToolTipText = "Insert Rows above selected row"
        '
        'cmuChartInsertRow1
        '
        Me.cmuChartInsertRow1.Image = My.Resources.Resources.RowInsert1Row
        Me.cmuChartInsertRow1.Name = "cmuChartInsertRow1"
        Me.cmuChartInsertRow1.Size = New System.Drawing.Size(80, 22)
        Me.cmuChartInsertRow1.Tag = "1"
        Me.cmuChartInsertRow1.Text = "1"
        Me.cmuChartInsertRow1.ToolTipText = "Insert 1 Row above selected row"
        '
        'cmuChartInsertRow2
        '
        Me.cmuChartInsertRow2.Image = My.Resources.Resources.RowInsert2Row
        Me.cmuChartInsertRow2.Name = "cmuChartInsertRow2"
        Me.cmuChartInsertRow2.Size = New System.Drawing.Size(80, 22)
        Me.cmuChartInsertRow2.Tag = "2"
        Me.cmuChartInsertRow2.Text = "2"
        Me.cmuChartInsertRow2.ToolTipText = "Insert 2 Rows above selected row"
        '
        'cmuChartInsertRow3
        '
        Me.cmuChartInsertRow3.Image = My.Resources.Resources.RowInsert3Row
        Me.cmuChartInsertRow3.Name = "cmuChartInsertRow3"
        Me.cmuChartInsertRow3.Size = New System.Drawing.Size(80, 22)
        Me.cmuChartInsertRow3.Tag = "3"
        Me.cmuChartInsertRow3.Text = "3"
        Me.cmuChartInsertRow3.ToolTipText = "Insert 3 Rows above selected row"
        '
        'cmuChartInsertRow4
        '
        Me.cmuChartInsertRow4.Image = My.Resources.Resources.RowInsert4Row
        Me.cmuChartInsertRow4.Name = "cmuChartInsertRow4"
        Me.cmuChartInsertRow4.Size = New System.Drawing.Size(80, 22)
        Me.cmuChartInsertRow4.Tag = "4"
        Me.cmuChartInsertRow4.Text = "4"
        Me.cmuChartInsertRow4.ToolTipText = "Insert 4 Rows above selected row"
        '
        'cmuChartInsertRow5
        '
        Me.cmuChartInsertRow5.Image = My.Resources.Resources.RowInsert5Row
        Me.cmuChartInsertRow5.Name = "cmuChartInsertRow5"
        Me.cmuChartInsertRow5.Size = New System.Drawing.Size(80, 22)
        Me.cmuChartInsertRow5.Tag = "5"
        Me.cmuChartInsertRow5.Text = "5"
        Me.cmuChartInsertRow5.ToolTipText = "Insert 5 Rows above selected row"
        '
        'cmuChartInsertImageFile
        '
        Me.cmuChartInsertImageFile.Image = CType(resources.GetObject("cmuChartInsertImageFile.Image"), System.Drawing.Image)
        Me.cmuChartInsertImageFile.Name = "cmuChartInsertImageFile"
        Me.cmuChartInsertImageFile.Size = New System.Drawing.Size(152, 22)
        Me.cmuChartInsertImageFile.Text = "Picture File"
        '
        'cmuChartInsetDalreliaFile
        '
        Me.cmuChartInsetDalreliaFile.Image = My.Resources.Resources.DalreliaLogo01
        Me.cmuChartInsetDalreliaFile.Name = "cmuChartInsetDalreliaFile"
        Me.cmuChartInsetDalreliaFile.Size = New System.Drawing.Size(152, 22)
        Me.cmuChartInsetDalreliaFile.Text = "DalreLia File"
        Me.cmuChartInsetDalreliaFile.Visible = False
        '
        'cmuChartClearImpactedActivities
        '
        Me.cmuChartClearImpactedActivities.Image = My.Resources.Resources.ImpactedTasksClear
        Me.cmuChartClearImpactedActivities.Name = "cmuChartClearImpactedActivities"
        Me.cmuChartClearImpactedActivities.Size = New System.Drawing.Size(210, 22)
        Me.cmuChartClearImpactedActivities.Text = "Clear Impacted Activities"
        Me.cmuChartClearImpactedActivities.ToolTipText = "Clear Impacted Activity Highlighting for All Activities"
        '
        'cmuChartRemoveCalendarRow
        '
        Me.cmuChartRemoveCalendarRow.Image = CType(resources.GetObject("cmuChartRemoveCalendarRow.Image"), System.Drawing.Image)
        Me.cmuChartRemoveCalendarRow.Name = "cmuChartRemoveCalendarRow"
        Me.cmuChartRemoveCalendarRow.Size = New System.Drawing.Size(210, 22)
        Me.cmuChartRemoveCalendarRow.Text = "Remove Calendar Row"
        Me.cmuChartRemoveCalendarRow.ToolTipText = "Remove the Calendar from the Selected Row"
        '
        'cmuChartDeleteRow
        '
        Me.cmuChartDeleteRow.Image = My.Resources.Resources.RowDelete3
        Me.cmuChartDeleteRow.Name = "cmuChartDeleteRow"
        Me.cmuChartDeleteRow.Size = New System.Drawing.Size(210, 22)
        Me.cmuChartDeleteRow.Text = "Delete Empty Chart Row"
        Me.cmuChartDeleteRow.ToolTipText = "Delete Row (empty rows only)"
        '
        'cmuChartDeleteAllEmptyRowsBelow
        '
        Me.cmuChartDeleteAllEmptyRowsBelow.Image = My.Resources.Resources.RowDeleteAllBelow
        Me.cmuChartDeleteAllEmptyRowsBelow.Name = "cmuChartDeleteAllEmptyRowsBelow"
        Me.cmuChartDeleteAllEmptyRowsBelow.Size = New System.Drawing.Size(210, 22)
        Me.cmuChartDeleteAllEmptyRowsBelow.Text = "Delete Empty Rows Below"
        Me.cmuChartDeleteAllEmptyRowsBelow.ToolTipText = "Delete All Empty Rows Below Row Selection"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(207, 6)
        '
        'DisplayToolStripMenuItem1
        '
        Me.DisplayToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmuChartDisplayRowNumbers, Me.cmuChartDisplayBackgroundStripes, Me.ToolStripSeparator56, Me.cmuChartDisplayBandNamesOnRows, Me.cmuChartDisplayBandSummaryBars, Me.cmuChartDisplayBandSummaryBackground, Me.cmuChartDisplayHiddenBands, Me.cmuChartDisplayBandHiddenBoundaries, Me.cmuChartDisplayMaxBandSubLevel, Me.ToolStripSeparator55, Me.cmuChartDisplayTrendEnabled, Me.ToolStripSeparator57, Me.cmuChartDisplayAllNotes, Me.cmuChartDisplayChartNotes, Me.cmuChartDisplayBandNotes, Me.cmuChartDisplayTaskNotes})
        Me.DisplayToolStripMenuItem1.Image = My.Resources.Resources.Monitor1
        Me.DisplayToolStripMenuItem1.Name = "DisplayToolStripMenuItem1"
        Me.DisplayToolStripMenuItem1.Size = New System.Drawing.Size(210, 22)
        Me.DisplayToolStripMenuItem1.Text = "Display"
        '
        'cmuChartDisplayRowNumbers
        '
        Me.cmuChartDisplayRowNumbers.Image = My.Resources.Resources.DisplayChartRowNumbers
        Me.cmuChartDisplayRowNumbers.Name = "cmuChartDisplayRowNumbers"
        Me.cmuChartDisplayRowNumbers.Size = New System.Drawing.Size(222, 22)
        Me.cmuChartDisplayRowNumbers.Text = "Chart Row Numbers"
        '
        'cmuChartDisplayBackgroundStripes
        '
        Me.cmuChartDisplayBackgroundStripes.Image = My.Resources.Resources.BandRowBackgroundStripes16
        Me.cmuChartDisplayBackgroundStripes.Name = "cmuChartDisplayBackgroundStripes"
        Me.cmuChartDisplayBackgroundStripes.Size = New System.Drawing.Size(222, 22)
        Me.cmuChartDisplayBackgroundStripes.Text = "Chart Background Stripes"
        '
        'ToolStripSeparator56
        '
        Me.ToolStripSeparator56.Name = "ToolStripSeparator56"
        Me.ToolStripSeparator56.Size = New System.Drawing.Size(219, 6)
        '
        'cmuChartDisplayBandNamesOnRows
        '
        Me.cmuChartDisplayBandNamesOnRows.Image = My.Resources.Resources.DisplayBandNamesOnRows
        Me.cmuChartDisplayBandNamesOnRows.Name = "cmuChartDisplayBandNamesOnRows"
        Me.cmuChartDisplayBandNamesOnRows.Size = New System.Drawing.Size(222, 22)
        Me.cmuChartDisplayBandNamesOnRows.Text = "Band Names on Rows"
        '
        'cmuChartDisplayBandSummaryBars
        '
        Me.cmuChartDisplayBandSummaryBars.Image = My.Resources.Resources.DisplayBandSummaryTasks16v2
        Me.cmuChartDisplayBandSummaryBars.Name = "cmuChartDisplayBandSummaryBars"
        Me.cmuChartDisplayBandSummaryBars.Size = New System.Drawing.Size(222, 22)
        Me.cmuChartDisplayBandSummaryBars.Text = "Band Summary Bars"
        '
        'cmuChartDisplayBandSummaryBackground
        '
        Me.cmuChartDisplayBandSummaryBackground.Image = My.Resources.Resources.BandSummaryTaskBackground
        Me.cmuChartDisplayBandSummaryBackground.Name = "cmuChartDisplayBandSummaryBackground"
        Me.cmuChartDisplayBandSummaryBackground.Size = New System.Drawing.Size(222, 22)
        Me.cmuChartDisplayBandSummaryBackground.Text = "Band Summary Background"
        '
        'cmuChartDisplayHiddenBands
        '
        Me.cmuChartDisplayHiddenBands.Image = My.Resources.Resources.BandSubBands
        Me.cmuChartDisplayHiddenBands.Name = "cmuChartDisplayHiddenBands"
        Me.cmuChartDisplayHiddenBands.Size = New System.Drawing.Size(222, 22)
        Me.cmuChartDisplayHiddenBands.Text = "Display Hidden Bands"
        '
        'cmuChartDisplayBandHiddenBoundaries
        '
        Me.cmuChartDisplayBandHiddenBoundaries.Image = My.Resources.Resources.BandHiddenBoundary
        Me.cmuChartDisplayBandHiddenBoundaries.Name = "cmuChartDisplayBandHiddenBoundaries"
        Me.cmuChartDisplayBandHiddenBoundaries.Size = New System.Drawing.Size(222, 22)
        Me.cmuChartDisplayBandHiddenBoundaries.Text = "Hidden Band Boundaries"
        '
        'cmuChartDisplayMaxBandSubLevel
        '
        Me.cmuChartDisplayMaxBandSubLevel.Items.AddRange(New Object() {"All Sub-Levels", "1 - Sub Level", "2 - Sub Levels", "3 - Sub Levels", "4 - Sub Levels", "5 - Sub Levels", "6 - Sub Levels", "7 - Sub Levels", "8 - Sub Levels", "9 - Sub Levels"})
        Me.cmuChartDisplayMaxBandSubLevel.MaxDropDownItems = 10
        Me.cmuChartDisplayMaxBandSubLevel.Name = "cmuChartDisplayMaxBandSubLevel"
        Me.cmuChartDisplayMaxBandSubLevel.Size = New System.Drawing.Size(121, 23)
        Me.cmuChartDisplayMaxBandSubLevel.Text = "Max Band Sub-Level"
        Me.cmuChartDisplayMaxBandSubLevel.ToolTipText = "Maximum Band Sub-Level to Display"
        '
        'ToolStripSeparator55
        '
        Me.ToolStripSeparator55.Name = "ToolStripSeparator55"
        Me.ToolStripSeparator55.Size = New System.Drawing.Size(219, 6)
        '
        'cmuChartDisplayTrendEnabled
        '
        Me.cmuChartDisplayTrendEnabled.Name = "cmuChartDisplayTrendEnabled"
        Me.cmuChartDisplayTrendEnabled.Size = New System.Drawing.Size(222, 22)
        Me.cmuChartDisplayTrendEnabled.Text = "Trend Enabled Items"
        '
        'ToolStripSeparator57
        '
        Me.ToolStripSeparator57.Name = "ToolStripSeparator57"
        Me.ToolStripSeparator57.Size = New System.Drawing.Size(219, 6)
        '
        'cmuChartDisplayAllNotes
        '
        Me.cmuChartDisplayAllNotes.Image = My.Resources.Resources.NotesChart
        Me.cmuChartDisplayAllNotes.Name = "cmuChartDisplayAllNotes"
        Me.cmuChartDisplayAllNotes.Size = New System.Drawing.Size(222, 22)
        Me.cmuChartDisplayAllNotes.Text = "Display All Notes"
        '
        'cmuChartDisplayChartNotes
        '
        Me.cmuChartDisplayChartNotes.Image = My.Resources.Resources.ChartNoteDisplay
        Me.cmuChartDisplayChartNotes.Name = "cmuChartDisplayChartNotes"
        Me.cmuChartDisplayChartNotes.Size = New System.Drawing.Size(222, 22)
        Me.cmuChartDisplayChartNotes.Text = "Display Chart Notes"
        '
        'cmuChartDisplayBandNotes
        '
        Me.cmuChartDisplayBandNotes.Image = My.Resources.Resources.NoteBandDisplay1
        Me.cmuChartDisplayBandNotes.Name = "cmuChartDisplayBandNotes"
        Me.cmuChartDisplayBandNotes.Size = New System.Drawing.Size(222, 22)
        Me.cmuChartDisplayBandNotes.Text = "Display Band Notes"
        '
        'cmuChartDisplayTaskNotes
        '
        Me.cmuChartDisplayTaskNotes.Image = My.Resources.Resources.NoteTaskDisplay
        Me.cmuChartDisplayTaskNotes.Name = "cmuChartDisplayTaskNotes"
        Me.cmuChartDisplayTaskNotes.Size = New System.Drawing.Size(222, 22)
        Me.cmuChartDisplayTaskNotes.Text = "Display Activity Notes"
        '
        'cmuChartProperties
        '
        Me.cmuChartProperties.Image = My.Resources.Resources.PropertiesHS
        Me.cmuChartProperties.Name = "cmuChartProperties"
        Me.cmuChartProperties.Size = New System.Drawing.Size(210, 22)
        Me.cmuChartProperties.Text = "Properties"
        Me.cmuChartProperties.ToolTipText = "View the Chart Properties"
        '
        'cmuChartShowPrintZones
        '
        Me.cmuChartShowPrintZones.Image = My.Resources.Resources.PrintZoneShow
        Me.cmuChartShowPrintZones.Name = "cmuChartShowPrintZones"
        Me.cmuChartShowPrintZones.Size = New System.Drawing.Size(210, 22)
        Me.cmuChartShowPrintZones.Text = "Show Print Zones"
        '
        'cmuChartHidePrintZones
        '
        Me.cmuChartHidePrintZones.Image = My.Resources.Resources.PrintZoneHide
        Me.cmuChartHidePrintZones.Name = "cmuChartHidePrintZones"
        Me.cmuChartHidePrintZones.Size = New System.Drawing.Size(210, 22)
        Me.cmuChartHidePrintZones.Text = "Hide Print Zones"
        '
        'cmuChartActivityMovement
        '
        Me.cmuChartActivityMovement.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmuChartTaskMovementLockDays, Me.cmuChartTaskMovementLockRows, Me.cmuChartTaskMovementLockTasksWithProgress, Me.ToolStripSeparator33, Me.cmuChartTaskMovementMaintainPredIntegrity, Me.cmuChartTaskMovementMaintainSuccIntegrity, Me.ToolStripSeparator34, Me.cmuChartTaskMovementEnforcePredIntegrity, Me.cmuChartTaskMovementEnforceSuccIntegrity})
        Me.cmuChartActivityMovement.Name = "cmuChartActivityMovement"
        Me.cmuChartActivityMovement.Size = New System.Drawing.Size(210, 22)
        Me.cmuChartActivityMovement.Text = "Activity Movement"
        '
        'cmuChartTaskMovementLockDays
        '
        Me.cmuChartTaskMovementLockDays.Image = My.Resources.Resources.DayLock
        Me.cmuChartTaskMovementLockDays.Name = "cmuChartTaskMovementLockDays"
        Me.cmuChartTaskMovementLockDays.Size = New System.Drawing.Size(224, 22)
        Me.cmuChartTaskMovementLockDays.Text = "Lock Days"
        '
        'cmuChartTaskMovementLockRows
        '
        Me.cmuChartTaskMovementLockRows.Image = My.Resources.Resources.RowLock
        Me.cmuChartTaskMovementLockRows.Name = "cmuChartTaskMovementLockRows"
        Me.cmuChartTaskMovementLockRows.Size = New System.Drawing.Size(224, 22)
        Me.cmuChartTaskMovementLockRows.Text = "Lock Rows"
        '
        'cmuChartTaskMovementLockTasksWithProgress
        '
        Me.cmuChartTaskMovementLockTasksWithProgress.Image = My.Resources.Resources.LockStartedTasks
        Me.cmuChartTaskMovementLockTasksWithProgress.Name = "cmuChartTaskMovementLockTasksWithProgress"
        Me.cmuChartTaskMovementLockTasksWithProgress.Size = New System.Drawing.Size(224, 22)
        Me.cmuChartTaskMovementLockTasksWithProgress.Text = "Lock Activities with Progress"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(221, 6)
        '
        'cmuChartTaskMovementMaintainPredIntegrity
        '
        Me.cmuChartTaskMovementMaintainPredIntegrity.Image = My.Resources.Resources.MaintainPredIntegrity16
        Me.cmuChartTaskMovementMaintainPredIntegrity.Name = "cmuChartTaskMovementMaintainPredIntegrity"
        Me.cmuChartTaskMovementMaintainPredIntegrity.Size = New System.Drawing.Size(224, 22)
        Me.cmuChartTaskMovementMaintainPredIntegrity.Text = "Maintain Pred Integrity"
        '
        'cmuChartTaskMovementMaintainSuccIntegrity
        '
        Me.cmuChartTaskMovementMaintainSuccIntegrity.Image = My.Resources.Resources.MaintainSuccIntegrity16
        Me.cmuChartTaskMovementMaintainSuccIntegrity.Name = "cmuChartTaskMovementMaintainSuccIntegrity"
        Me.cmuChartTaskMovementMaintainSuccIntegrity.Size = New System.Drawing.Size(224, 22)
        Me.cmuChartTaskMovementMaintainSuccIntegrity.Text = "Maintain Succ Integrity"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(221, 6)
        '
        'cmuChartTaskMovementEnforcePredIntegrity
        '
        Me.cmuChartTaskMovementEnforcePredIntegrity.Image = My.Resources.Resources.ForcePredIntegrity1
        Me.cmuChartTaskMovementEnforcePredIntegrity.Name = "cmuChartTaskMovementEnforcePredIntegrity"
        Me.cmuChartTaskMovementEnforcePredIntegrity.Size = New System.Drawing.Size(224, 22)
        Me.cmuChartTaskMovementEnforcePredIntegrity.Text = "Enforce Pred Integrity"
        '
        'cmuChartTaskMovementEnforceSuccIntegrity
        '
        Me.cmuChartTaskMovementEnforceSuccIntegrity.Image = My.Resources.Resources.ForceSuccIntegrity1
        Me.cmuChartTaskMovementEnforceSuccIntegrity.Name = "cmuChartTaskMovementEnforceSuccIntegrity"
        Me.cmuChartTaskMovementEnforceSuccIntegrity.Size = New System.Drawing.Size(224, 22)
        Me.cmuChartTaskMovementEnforceSuccIntegrity.Text = "Enforce Succ Integrity"
        '
        'cmuBand
        '
        Me.cmuBand.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmuBandRestricted, Me.cmuBandCheckout, Me.cmuBandCheckin, Me.ToolStripSeparator17, Me.cmuBandCopy, Me.cmuBandSelectAllTasks, Me.cmuBandClearImpactedActivities, Me.cmuBandSeparatorDelete, Me.cmuBandInsertRows, Me.cmuBandExpandCollapse, Me.cmuBandExpandAllSubBands, Me.cmuBandCollapseAllSubBands, Me.cmuBandDelete, Me.cmuBandSeperatorProperties, Me.cmuAddBandNote, Me.cmuBandEditWBS, Me.cmuBandChangeToRootBand, Me.cmuBandChangeToSubBand, Me.cmuBandMaintainTrendData, Me.cmuBandLock, Me.cmuBandPropertiesSeparator, Me.DisplayToolStripMenuItem, Me.cmuBandProperties, Me.cmuBandPropertiesRestrictionsSeparator, Me.cmuBandPropertiesUserRestrictions})
        Me.cmuBand.Name = "cmuTask"
        Me.cmuBand.Size = New System.Drawing.Size(206, 475)
        Me.cmuBand.Text = "Task"
        '
        'cmuBandRestricted
        '
        Me.cmuBandRestricted.Enabled = False
        Me.cmuBandRestricted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmuBandRestricted.ForeColor = System.Drawing.Color.Red
        Me.cmuBandRestricted.Name = "cmuBandRestricted"
        Me.cmuBandRestricted.Size = New System.Drawing.Size(110, 21)
        Me.cmuBandRestricted.Text = "USER RESTRICTED   "
        Me.cmuBandRestricted.ToolTipText = "The active band is user restricted limiting your options"
        Me.cmuBandRestricted.Visible = False
        '
        'cmuBandCheckout
        '
        Me.cmuBandCheckout.Image = My.Resources.Resources.BandCheckOut
        Me.cmuBandCheckout.Name = "cmuBandCheckout"
        Me.cmuBandCheckout.Size = New System.Drawing.Size(205, 22)
        Me.cmuBandCheckout.Text = "Checkout Band"
        Me.cmuBandCheckout.ToolTipText = "Check Out the Selected Band for Modifications"
        Me.cmuBandCheckout.Visible = False
        '
        'cmuBandCheckin
        '
        Me.cmuBandCheckin.Image = My.Resources.Resources.BandCheckIn
        Me.cmuBandCheckin.Name = "cmuBandCheckin"
        Me.cmuBandCheckin.Size = New System.Drawing.Size(205, 22)
        Me.cmuBandCheckin.Text = "Checkin Band"
        Me.cmuBandCheckin.ToolTipText = "Check In the Selected Band and Save any Modifications"
        Me.cmuBandCheckin.Visible = False
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(202, 6)
        '
        'cmuBandCopy
        '
        Me.cmuBandCopy.Image = My.Resources.Resources.CopyHS
        Me.cmuBandCopy.Name = "cmuBandCopy"
        Me.cmuBandCopy.Size = New System.Drawing.Size(205, 22)
        Me.cmuBandCopy.Text = "Copy"
        Me.cmuBandCopy.ToolTipText = "Copy the Selected Band"
        '
        'cmuBandSelectAllTasks
        '
        Me.cmuBandSelectAllTasks.Image = My.Resources.Resources.TaskSearchv2
        Me.cmuBandSelectAllTasks.Name = "cmuBandSelectAllTasks"
        Me.cmuBandSelectAllTasks.Size = New System.Drawing.Size(205, 22)
        Me.cmuBandSelectAllTasks.Text = "Select All Activities"
        Me.cmuBandSelectAllTasks.ToolTipText = "Select all Activities in the Band and any Sub-Bands"
        '
        'cmuBandClearImpactedActivities
        '
        Me.cmuBandClearImpactedActivities.Image = My.Resources.Resources.ImpactedTasksClear
        Me.cmuBandClearImpactedActivities.Name = "cmuBandClearImpactedActivities"
        Me.cmuBandClearImpactedActivities.Size = New System.Drawing.Size(205, 22)
        Me.cmuBandClearImpactedActivities.Text = "Clear Impacted Activities"
        '
        'cmuBandSeparatorDelete
        '
        Me.cmuBandSeparatorDelete.Name = "cmuBandSeparatorDelete"
        Me.cmuBandSeparatorDelete.Size = New System.Drawing.Size(202, 6)
        '
        'cmuBandInsertRows
        '
        Me.cmuBandInsertRows.Image = My.Resources.Resources.RowInsert1Row
        Me.cmuBandInsertRows.Name = "cmuBandInsertRows"
        Me.cmuBandInsertRows.Size = New System.Drawing.Size(205, 22)
        Me.cmuBandInsertRows.Text = "Insert Rows for Band"
        Me.cmuBandInsertRows.ToolTipText = "Insert a row below each existing row for the selected band"
        '
        'cmuBandExpandCollapse
        '
        Me.cmuBandExpandCollapse.Image = My.Resources.Resources.MinusSm
        Me.cmuBandExpandCollapse.Name = "cmuBandExpandCollapse"
        Me.cmuBandExpandCollapse.Size = New System.Drawing.Size(205, 22)
        Me.cmuBandExpandCollapse.Text = "Collapse"
        Me.cmuBandExpandCollapse.ToolTipText = "Hide/Show Activities for the Selected Band - Empty Rows will Hide"
        '
        'cmuBandExpandAllSubBands
        '
        Me.cmuBandExpandAllSubBands.Image = My.Resources.Resources.PlusSm
        Me.cmuBandExpandAllSubBands.Name = "cmuBandExpandAllSubBands"
        Me.cmuBandExpandAllSubBands.Size = New System.Drawing.Size(205, 22)
        Me.cmuBandExpandAllSubBands.Text = "Expand All w/SubBands"
        Me.cmuBandExpandAllSubBands.ToolTipText = "Show All Activities for Selected Band & Sub-Bands"
        '
        'cmuBandCollapseAllSubBands
        '
        Me.cmuBandCollapseAllSubBands.Image = My.Resources.Resources.MinusSm
        Me.cmuBandCollapseAllSubBands.Name = "cmuBandCollapseAllSubBands"
        Me.cmuBandCollapseAllSubBands.Size = New System.Drawing.Size(205, 22)
        Me.cmuBandCollapseAllSubBands.Text = "Collapse All w/SubBands"
        Me.cmuBandCollapseAllSubBands.ToolTipText = "Hide All Activities and Empty Rows for Selected Band and Sub-Bands"
        '
        'cmuBandDelete
        '
        Me.cmuBandDelete.Image = My.Resources.Resources.DeleteHS
        Me.cmuBandDelete.Name = "cmuBandDelete"
        Me.cmuBandDelete.Size = New System.Drawing.Size(205, 22)
        Me.cmuBandDelete.Text = "Delete"
        Me.cmuBandDelete.ToolTipText = "Delete the Selected Band"
        '
        'cmuBandSeperatorProperties
        '
        Me.cmuBandSeperatorProperties.Name = "cmuBandSeperatorProperties"
        Me.cmuBandSeperatorProperties.Size = New System.Drawing.Size(202, 6)
        '
        'cmuAddBandNote
        '
        Me.cmuAddBandNote.Image = CType(resources.GetObject("cmuAddBandNote.Image"), System.Drawing.Image)
        Me.cmuAddBandNote.Name = "cmuAddBandNote"
        Me.cmuAddBandNote.Size = New System.Drawing.Size(205, 22)
        Me.cmuAddBandNote.Text = "Add Band Note"
        Me.cmuAddBandNote.ToolTipText = "Add a Band Note to the Selected Band"
        '
        'cmuBandEditWBS
        '
        Me.cmuBandEditWBS.Image = My.Resources.Resources.BandDisplayWbsId
        Me.cmuBandEditWBS.Name = "cmuBandEditWBS"
        Me.cmuBandEditWBS.Size = New System.Drawing.Size(205, 22)
        Me.cmuBandEditWBS.Text = "Edit WBS Name"
        '
        'cmuBandChangeToRootBand
        '
        Me.cmuBandChangeToRootBand.Image = My.Resources.Resources.Band
        Me.cmuBandChangeToRootBand.Name = "cmuBandChangeToRootBand"
        Me.cmuBandChangeToRootBand.Size = New System.Drawing.Size(205, 22)
        Me.cmuBandChangeToRootBand.Text = "Change To Root Band"
        Me.cmuBandChangeToRootBand.ToolTipText = "Change the Selected Band to a Top Level Band"
        '
        'cmuBandChangeToSubBand
        '
        Me.cmuBandChangeToSubBand.Image = My.Resources.Resources.BandSubBands
        Me.cmuBandChangeToSubBand.Name = "cmuBandChangeToSubBand"
        Me.cmuBandChangeToSubBand.Size = New System.Drawing.Size(205, 22)
        Me.cmuBandChangeToSubBand.Text = "Change To SubBand"
        Me.cmuBandChangeToSubBand.ToolTipText = "Change the Selected Band to a Child of a Parent Band"
        '
        'cmuBandMaintainTrendData
        '
        Me.cmuBandMaintainTrendData.Name = "cmuBandMaintainTrendData"
        Me.cmuBandMaintainTrendData.Size = New System.Drawing.Size(205, 22)
        Me.cmuBandMaintainTrendData.Text = "Enable Trend Data"
        '
        'cmuBandLock
        '
        Me.cmuBandLock.Image = My.Resources.Resources.TaskLock
        Me.cmuBandLock.Name = "cmuBandLock"
        Me.cmuBandLock.Size = New System.Drawing.Size(205, 22)
        Me.cmuBandLock.Text = "Lock Band"
        '
        'cmuBandPropertiesSeparator
        '
        Me.cmuBandPropertiesSeparator.Name = "cmuBandPropertiesSeparator"
        Me.cmuBandPropertiesSeparator.Size = New System.Drawing.Size(202, 6)
        '
        'DisplayToolStripMenuItem
        '
        Me.DisplayToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmuBandDisplayNumber, Me.cmuBandDisplayName, Me.cmuBandDisplayWbsID, Me.cmuBandDisplayBandNotes, Me.ToolStripSeparator54, Me.cmuBandDisplaySummaryBar, Me.cmuBandDisplayLineToParent, Me.cmuBandDisplayHideBand, Me.cmuBandDisplayHideBandAndSubBands, Me.cmuBandDiaplayHideActivities, Me.cmuBandDisplayHideCompleted, Me.ToolStripSeparator53, Me.cmuBandDisplayNameOnRow, Me.cmuBandDisplayBandRowBackground, Me.cmuBandDisplayMaxBandSubLevel})
        Me.DisplayToolStripMenuItem.Image = My.Resources.Resources.Monitor
        Me.DisplayToolStripMenuItem.Name = "DisplayToolStripMenuItem"
        Me.DisplayToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.DisplayToolStripMenuItem.Text = "Display"
        '
        'cmuBandDisplayNumber
        '
        Me.cmuBandDisplayNumber.Image = My.Resources.Resources.BandDisplayNumbers
        Me.cmuBandDisplayNumber.Name = "cmuBandDisplayNumber"
        Me.cmuBandDisplayNumber.Size = New System.Drawing.Size(197, 22)
        Me.cmuBandDisplayNumber.Text = "Number"
        Me.cmuBandDisplayNumber.ToolTipText = "Display band numbers"
        '
        'cmuBandDisplayName
        '
        Me.cmuBandDisplayName.Image = My.Resources.Resources.BandDisplayNames
        Me.cmuBandDisplayName.Name = "cmuBandDisplayName"
        Me.cmuBandDisplayName.Size = New System.Drawing.Size(197, 22)
        Me.cmuBandDisplayName.Text = "Name"
        Me.cmuBandDisplayName.ToolTipText = "Display band names"
        '
        'cmuBandDisplayWbsID
        '
        Me.cmuBandDisplayWbsID.Image = My.Resources.Resources.BandDisplayWbsId
        Me.cmuBandDisplayWbsID.Name = "cmuBandDisplayWbsID"
        Me.cmuBandDisplayWbsID.Size = New System.Drawing.Size(197, 22)
        Me.cmuBandDisplayWbsID.Text = "WBS"
        Me.cmuBandDisplayWbsID.ToolTipText = "Display the Work Breakdown Structure (WBS) Id for each band"
        '
        'cmuBandDisplayBandNotes
        '
        Me.cmuBandDisplayBandNotes.Image = My.Resources.Resources.NoteBandDisplay
        Me.cmuBandDisplayBandNotes.Name = "cmuBandDisplayBandNotes"
        Me.cmuBandDisplayBandNotes.Size = New System.Drawing.Size(197, 22)
        Me.cmuBandDisplayBandNotes.Text = "Band Notes"
        Me.cmuBandDisplayBandNotes.ToolTipText = "Display the notes attached to bands"
        '
        'ToolStripSeparator54
        '
        Me.ToolStripSeparator54.Name = "ToolStripSeparator54"
        Me.ToolStripSeparator54.Size = New System.Drawing.Size(194, 6)
        '
        'cmuBandDisplaySummaryBar
        '
        Me.cmuBandDisplaySummaryBar.Image = My.Resources.Resources.Band1
        Me.cmuBandDisplaySummaryBar.Name = "cmuBandDisplaySummaryBar"
        Me.cmuBandDisplaySummaryBar.Size = New System.Drawing.Size(197, 22)
        Me.cmuBandDisplaySummaryBar.Text = "Summary Bar"
        Me.cmuBandDisplaySummaryBar.ToolTipText = "Display a band summary bar for each band"
        '
        'cmuBandDisplayLineToParent
        '
        Me.cmuBandDisplayLineToParent.Image = My.Resources.Resources.BandDisplayBarToParent
        Me.cmuBandDisplayLineToParent.Name = "cmuBandDisplayLineToParent"
        Me.cmuBandDisplayLineToParent.Size = New System.Drawing.Size(197, 22)
        Me.cmuBandDisplayLineToParent.Text = "Line to Parent"
        Me.cmuBandDisplayLineToParent.ToolTipText = "Display a line connecting a parent band to its sub-band"
        '
        'cmuBandDisplayHideBand
        '
        Me.cmuBandDisplayHideBand.Image = My.Resources.Resources.BandHide
        Me.cmuBandDisplayHideBand.Name = "cmuBandDisplayHideBand"
        Me.cmuBandDisplayHideBand.Size = New System.Drawing.Size(197, 22)
        Me.cmuBandDisplayHideBand.Text = "Hide Band"
        '
        'cmuBandDisplayHideBandAndSubBands
        '
        Me.cmuBandDisplayHideBandAndSubBands.Image = My.Resources.Resources.BandAndSubBandHide
        Me.cmuBandDisplayHideBandAndSubBands.Name = "cmuBandDisplayHideBandAndSubBands"
        Me.cmuBandDisplayHideBandAndSubBands.Size = New System.Drawing.Size(197, 22)
        Me.cmuBandDisplayHideBandAndSubBands.Text = "Hide Band && SubBands"
        '
        'cmuBandDiaplayHideActivities
        '
        Me.cmuBandDiaplayHideActivities.Image = My.Resources.Resources.HideActivities
        Me.cmuBandDiaplayHideActivities.Name = "cmuBandDiaplayHideActivities"
        Me.cmuBandDiaplayHideActivities.Size = New System.Drawing.Size(197, 22)
        Me.cmuBandDiaplayHideActivities.Text = "Hide Activities"
        Me.cmuBandDiaplayHideActivities.ToolTipText = "Hide Activities Directly Assigned to the Band (Does not Hide SubBand Activities)"
        '
        'cmuBandDisplayHideCompleted
        '
        Me.cmuBandDisplayHideCompleted.Image = My.Resources.Resources.BandHideCompleted
        Me.cmuBandDisplayHideCompleted.Name = "cmuBandDisplayHideCompleted"
        Me.cmuBandDisplayHideCompleted.Size = New System.Drawing.Size(197, 22)
        Me.cmuBandDisplayHideCompleted.Text = "Hide Completed"
        Me.cmuBandDisplayHideCompleted.ToolTipText = "Hide Bands when all activities are completed"
        '
        'ToolStripSeparator53
        '
        Me.ToolStripSeparator53.Name = "ToolStripSeparator53"
        Me.ToolStripSeparator53.Size = New System.Drawing.Size(194, 6)
        '
        'cmuBandDisplayNameOnRow
        '
        Me.cmuBandDisplayNameOnRow.Image = My.Resources.Resources.DisplayBandNamesOnRows
        Me.cmuBandDisplayNameOnRow.Name = "cmuBandDisplayNameOnRow"
        Me.cmuBandDisplayNameOnRow.Size = New System.Drawing.Size(197, 22)
        Me.cmuBandDisplayNameOnRow.Text = "Name on Row"
        Me.cmuBandDisplayNameOnRow.ToolTipText = "Display the band name on the left side of the chart where the chart row numbers di" & _
            "splay"
        '
        'cmuBandDisplayBandRowBackground
        '
        Me.cmuBandDisplayBandRowBackground.Image = My.Resources.Resources.BandSummaryTaskBackground
        Me.cmuBandDisplayBandRowBackground.Name = "cmuBandDisplayBandRowBackground"
        Me.cmuBandDisplayBandRowBackground.Size = New System.Drawing.Size(197, 22)
        Me.cmuBandDisplayBandRowBackground.Text = "Band Row Background"
        Me.cmuBandDisplayBandRowBackground.ToolTipText = "Highlight chart rows containing band summary bars"
        '
        'cmuBandDisplayMaxBandSubLevel
        '
        Me.cmuBandDisplayMaxBandSubLevel.Items.AddRange(New Object() {"All Sub-Levels", "1 - Sub Level", "2 - Sub Levels", "3 - Sub Levels", "4 - Sub Levels", "5 - Sub Levels", "6 - Sub Levels", "7 - Sub Levels", "8 - Sub Levels", "9 - Sub Levels"})
        Me.cmuBandDisplayMaxBandSubLevel.MaxDropDownItems = 10
        Me.cmuBandDisplayMaxBandSubLevel.Name = "cmuBandDisplayMaxBandSubLevel"
        Me.cmuBandDisplayMaxBandSubLevel.Size = New System.Drawing.Size(121, 23)
        Me.cmuBandDisplayMaxBandSubLevel.Text = "Max Sub-Level"
        Me.cmuBandDisplayMaxBandSubLevel.ToolTipText = "Maximum Band Sub-Level to Display"
        '
        'cmuBandProperties
        '
        Me.cmuBandProperties.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmuBandPropertiesBand, Me.cmuBandPropertiesName})
        Me.cmuBandProperties.Image = My.Resources.Resources.PropertiesHS1
        Me.cmuBandProperties.Name = "cmuBandProperties"
        Me.cmuBandProperties.Size = New System.Drawing.Size(205, 22)
        Me.cmuBandProperties.Text = "Properties"
        '
        'cmuBandPropertiesBand
        '
        Me.cmuBandPropertiesBand.Image = My.Resources.Resources.PropertiesBand2
        Me.cmuBandPropertiesBand.Name = "cmuBandPropertiesBand"
        Me.cmuBandPropertiesBand.Size = New System.Drawing.Size(162, 22)
        Me.cmuBandPropertiesBand.Text = "Band Properties"
        '
        'cmuBandPropertiesName
        '
        Me.cmuBandPropertiesName.Image = My.Resources.Resources.PropertiesName
        Me.cmuBandPropertiesName.Name = "cmuBandPropertiesName"
        Me.cmuBandPropertiesName.Size = New System.Drawing.Size(162, 22)
        Me.cmuBandPropertiesName.Text = "Name Properties"
        '
        'cmuBandPropertiesRestrictionsSeparator
        '
        Me.cmuBandPropertiesRestrictionsSeparator.Name = "cmuBandPropertiesRestrictionsSeparator"
        Me.cmuBandPropertiesRestrictionsSeparator.Size = New System.Drawing.Size(202, 6)
        '
        'cmuBandPropertiesUserRestrictions
        '
        Me.cmuBandPropertiesUserRestrictions.Name = "cmuBandPropertiesUserRestrictions"
        Me.cmuBandPropertiesUserRestrictions.Size = New System.Drawing.Size(205, 22)
        Me.cmuBandPropertiesUserRestrictions.Text = "Authorized Users"
        Me.cmuBandPropertiesUserRestrictions.ToolTipText = "View / Select Authorized Users of the Selected Band"
        Me.cmuBandPropertiesUserRestrictions.Visible = True
        '
        'cmuTask
        '
        Me.cmuTask.BackColor = System.Drawing.SystemColors.Menu
        Me.cmuTask.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmuTaskRestricted, Me.cmuTaskLinkToPredecessor, Me.cmuTaskLinkToSuccessor, Me.cmuTaskSeparatorCut, Me.cmuTaskCompleteToDate, Me.cmuTaskProgressReset, Me.cmuTaskEnforceSuccessorIntegrityZeroFreeSlack, Me.cmuTaskMaintainTrendData, Me.cmuTaskSeparatorProgress, Me.cmuTaskClearImpactedHighlighting, Me.cmuTaskSelectAllInClass, Me.cmuTaskCut, Me.cmuTaskCopy, Me.cmuTaskPaste, Me.cmuTaskDelete, Me.cmuTaskSeparatorProperties, Me.cmuTaskAddTaskNote, Me.cmuEditModNote, Me.cmuTaskSplit, Me.cmuTaskChangeBand, Me.cmuTaskSepartorNote, Me.cmuTaskDisplay, Me.cmuTaskMovement, Me.cmuTaskActivityProperties, Me.cmuTaskSeparatorDetails, Me.cmuTaskDetails, Me.cmuTaskSearchCodes, Me.cmucboTaskCalendar})
        Me.cmuTask.Name = "cmuTask"
        Me.cmuTask.Size = New System.Drawing.Size(225, 546)
        Me.cmuTask.Text = "Task"
        '
        'cmuTaskRestricted
        '
        Me.cmuTaskRestricted.Enabled = False
        Me.cmuTaskRestricted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmuTaskRestricted.ForeColor = System.Drawing.Color.Red
        Me.cmuTaskRestricted.Name = "cmuTaskRestricted"
        Me.cmuTaskRestricted.Size = New System.Drawing.Size(110, 21)
        Me.cmuTaskRestricted.Text = "USER RESTRICTED   "
        Me.cmuTaskRestricted.ToolTipText = "The active band is user restricted limiting your options"
        '
        'cmuTaskLinkToPredecessor
        '
        Me.cmuTaskLinkToPredecessor.Image = My.Resources.Resources.LinkLinesV31
        Me.cmuTaskLinkToPredecessor.Name = "cmuTaskLinkToPredecessor"
        Me.cmuTaskLinkToPredecessor.Size = New System.Drawing.Size(224, 22)
        Me.cmuTaskLinkToPredecessor.Text = "Link To Predecessor"
        Me.cmuTaskLinkToPredecessor.ToolTipText = "Create a Relationship from the Selected Activity to a Predecessor"
        '
        'cmuTaskLinkToSuccessor
        '
        Me.cmuTaskLinkToSuccessor.Image = My.Resources.Resources.LinkLinesV31
        Me.cmuTaskLinkToSuccessor.Name = "cmuTaskLinkToSuccessor"
        Me.cmuTaskLinkToSuccessor.Size = New System.Drawing.Size(224, 22)
        Me.cmuTaskLinkToSuccessor.Text = "Link To Successor"
        Me.cmuTaskLinkToSuccessor.ToolTipText = "Create a Relationship from the Selected Activity to a Successor"
        '
        'cmuTaskSeparatorCut
        '
        Me.cmuTaskSeparatorCut.Name = "cmuTaskSeparatorCut"
        Me.cmuTaskSeparatorCut.Size = New System.Drawing.Size(221, 6)
        '
        'cmuTaskCompleteToDate
        '
        Me.cmuTaskCompleteToDate.Image = CType(resources.GetObject("cmuTaskCompleteToDate.Image"), System.Drawing.Image)
        Me.cmuTaskCompleteToDate.Name = "cmuTaskCompleteToDate"
        Me.cmuTaskCompleteToDate.Size = New System.Drawing.Size(224, 22)
        Me.cmuTaskCompleteToDate.Text = "Mark Progress To Date"
        Me.cmuTaskCompleteToDate.ToolTipText = "Mark Progress Complete Through the Selected Day for the Selected Activity "
        '
        'cmuTaskProgressReset
        '
        Me.cmuTaskProgressReset.Image = My.Resources.Resources.ProgressClear
        Me.cmuTaskProgressReset.Name = "cmuTaskProgressReset"
        Me.cmuTaskProgressReset.Size = New System.Drawing.Size(224, 22)
        Me.cmuTaskProgressReset.Text = "Reset Progress"
        Me.cmuTaskProgressReset.ToolTipText = "Reset Any Progress for the Selected Activity"
        '
        'cmuTaskEnforceSuccessorIntegrityZeroFreeSlack
        '
        Me.cmuTaskEnforceSuccessorIntegrityZeroFreeSlack.Image = CType(resources.GetObject("cmuTaskEnforceSuccessorIntegrityZeroFreeSlack.Image"), System.Drawing.Image)
        Me.cmuTaskEnforceSuccessorIntegrityZeroFreeSlack.Name = "cmuTaskEnforceSuccessorIntegrityZeroFreeSlack"
        Me.cmuTaskEnforceSuccessorIntegrityZeroFreeSlack.Size = New System.Drawing.Size(224, 22)
        Me.cmuTaskEnforceSuccessorIntegrityZeroFreeSlack.Text = "Enforce Succ Integrity / 0 FS"
        Me.cmuTaskEnforceSuccessorIntegrityZeroFreeSlack.ToolTipText = "Enforce Relationship Integrity of All Successors & Zero Out Any Free Slack"
        '
        'cmuTaskMaintainTrendData
        '
        Me.cmuTaskMaintainTrendData.Image = My.Resources.Resources.MileStone2
        Me.cmuTaskMaintainTrendData.Name = "cmuTaskMaintainTrendData"
        Me.cmuTaskMaintainTrendData.Size = New System.Drawing.Size(224, 22)
        Me.cmuTaskMaintainTrendData.Text = "Enable Trend Data"
        '
        'cmuTaskSeparatorProgress
        '
        Me.cmuTaskSeparatorProgress.Name = "cmuTaskSeparatorProgress"
        Me.cmuTaskSeparatorProgress.Size = New System.Drawing.Size(221, 6)
        '
        'cmuTaskClearImpactedHighlighting
        '
        Me.cmuTaskClearImpactedHighlighting.Image = My.Resources.Resources.ImpactedTasksClear
        Me.cmuTaskClearImpactedHighlighting.Name = "cmuTaskClearImpactedHighlighting"
        Me.cmuTaskClearImpactedHighlighting.Size = New System.Drawing.Size(224, 22)
        Me.cmuTaskClearImpactedHighlighting.Text = "Clear Impacted Highlighting"
        Me.cmuTaskClearImpactedHighlighting.ToolTipText = "Clear the Impacted Highlighting for the Selected Activity"
        '
        'cmuTaskSelectAllInClass
        '
        Me.cmuTaskSelectAllInClass.Image = CType(resources.GetObject("cmuTaskSelectAllInClass.Image"), System.Drawing.Image)
        Me.cmuTaskSelectAllInClass.Name = "cmuTaskSelectAllInClass"
        Me.cmuTaskSelectAllInClass.Size = New System.Drawing.Size(224, 22)
        Me.cmuTaskSelectAllInClass.Text = "Select All In Class"
        Me.cmuTaskSelectAllInClass.ToolTipText = "Select All Activities in the Same Class as the Selected Activity"
        '
        'cmuTaskCut
        '
        Me.cmuTaskCut.Image = My.Resources.Resources.CutHS
        Me.cmuTaskCut.Name = "cmuTaskCut"
        Me.cmuTaskCut.Size = New System.Drawing.Size(224, 22)
        Me.cmuTaskCut.Text = "Cut"
        Me.cmuTaskCut.ToolTipText = "Copy then Delete the Selected Activities"
        '
        'cmuTaskCopy
        '
        Me.cmuTaskCopy.Image = My.Resources.Resources.CopyHS
        Me.cmuTaskCopy.Name = "cmuTaskCopy"
        Me.cmuTaskCopy.Size = New System.Drawing.Size(224, 22)
        Me.cmuTaskCopy.Text = "Copy"
        Me.cmuTaskCopy.ToolTipText = "Copy the Selected Activities"
        '
        'cmuTaskPaste
        '
        Me.cmuTaskPaste.Image = My.Resources.Resources.PasteHS
        Me.cmuTaskPaste.Name = "cmuTaskPaste"
        Me.cmuTaskPaste.Size = New System.Drawing.Size(224, 22)
        Me.cmuTaskPaste.Text = "Paste"
        Me.cmuTaskPaste.ToolTipText = "Paste copied activities"
        '
        'cmuTaskDelete
        '
        Me.cmuTaskDelete.Image = My.Resources.Resources.DeleteHS
        Me.cmuTaskDelete.Name = "cmuTaskDelete"
        Me.cmuTaskDelete.Size = New System.Drawing.Size(224, 22)
        Me.cmuTaskDelete.Text = "Delete"
        Me.cmuTaskDelete.ToolTipText = "Delete the Selected Activity"
        '
        'cmuTaskSeparatorProperties
        '
        Me.cmuTaskSeparatorProperties.Name = "cmuTaskSeparatorProperties"
        Me.cmuTaskSeparatorProperties.Size = New System.Drawing.Size(221, 6)
        '
        'cmuTaskAddTaskNote
        '
        Me.cmuTaskAddTaskNote.Image = CType(resources.GetObject("cmuTaskAddTaskNote.Image"), System.Drawing.Image)
        Me.cmuTaskAddTaskNote.Name = "cmuTaskAddTaskNote"
        Me.cmuTaskAddTaskNote.Size = New System.Drawing.Size(224, 22)
        Me.cmuTaskAddTaskNote.Text = "Add Activity Note"
        Me.cmuTaskAddTaskNote.ToolTipText = "Add an Activity Note to the Selected Activity"
        '
        'cmuEditModNote
        '
        Me.cmuEditModNote.Image = My.Resources.Resources.NoteEditModification
        Me.cmuEditModNote.Name = "cmuEditModNote"
        Me.cmuEditModNote.Size = New System.Drawing.Size(224, 22)
        Me.cmuEditModNote.Text = "Edit Mod Note"
        Me.cmuEditModNote.ToolTipText = "Edit the Modification note associated with the Selected Activity"
        '
        'cmuTaskSplit
        '
        Me.cmuTaskSplit.Image = My.Resources.Resources.TaskSplit
        Me.cmuTaskSplit.Name = "cmuTaskSplit"
        Me.cmuTaskSplit.Size = New System.Drawing.Size(224, 22)
        Me.cmuTaskSplit.Text = "Split Activity"
        Me.cmuTaskSplit.ToolTipText = "Split the Activity at the Selected Day into Two Activities"
        '
        'cmuTaskChangeBand
        '
        Me.cmuTaskChangeBand.Image = My.Resources.Resources.ChangeBand
        Me.cmuTaskChangeBand.Name = "cmuTaskChangeBand"
        Me.cmuTaskChangeBand.Size = New System.Drawing.Size(224, 22)
        Me.cmuTaskChangeBand.Text = "Change Band"
        Me.cmuTaskChangeBand.ToolTipText = "Change the band of the Selected Activity - Select the band or use the Active Band" & _
            " Drop Down list"
        '
        'cmuTaskSepartorNote
        '
        Me.cmuTaskSepartorNote.Name = "cmuTaskSepartorNote"
        Me.cmuTaskSepartorNote.Size = New System.Drawing.Size(221, 6)
        '
        'cmuTaskDisplay
        '
        Me.cmuTaskDisplay.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmuTaskDisplayNumber, Me.cmuTaskDisplayActivityID, Me.cmuTaskDisplayName, Me.cmuTaskDisplayProgress, Me.cmuTaskDisplayActivityNotes, Me.cmuTaskDisplayResourceNames, Me.cmuTaskDisplayAccountingCosts, Me.ToolStripSeparator51, Me.cmuTaskDisplayShowHiddenWorkdays, Me.cmuTaskDisplayTotalFloat, Me.cmuTaskDisplayShadowTasks, Me.ToolStripSeparator52, Me.cmuTaskDisplayHideCompleted, Me.cmuTaskDisplayHighlightNoPreds, Me.cmuTaskDisplayHighlightNoSuccs, Me.cmuTaskDisplayModifiedTasks})
        Me.cmuTaskDisplay.Name = "cmuTaskDisplay"
        Me.cmuTaskDisplay.Size = New System.Drawing.Size(224, 22)
        Me.cmuTaskDisplay.Text = "Display"
        '
        'cmuTaskDisplayNumber
        '
        Me.cmuTaskDisplayNumber.Image = My.Resources.Resources.TaskDisplayNumbers
        Me.cmuTaskDisplayNumber.Name = "cmuTaskDisplayNumber"
        Me.cmuTaskDisplayNumber.Size = New System.Drawing.Size(205, 22)
        Me.cmuTaskDisplayNumber.Text = "Activity #"
        Me.cmuTaskDisplayNumber.ToolTipText = "Show the Activity Number"
        '
        'cmuTaskDisplayActivityID
        '
        Me.cmuTaskDisplayActivityID.Image = My.Resources.Resources.TaskDisplayActivityID2
        Me.cmuTaskDisplayActivityID.Name = "cmuTaskDisplayActivityID"
        Me.cmuTaskDisplayActivityID.Size = New System.Drawing.Size(205, 22)
        Me.cmuTaskDisplayActivityID.Text = "Activity ID"
        Me.cmuTaskDisplayActivityID.ToolTipText = "Show the Activity ID"
        '
        'cmuTaskDisplayName
        '
        Me.cmuTaskDisplayName.Image = My.Resources.Resources.TaskDisplayNames
        Me.cmuTaskDisplayName.Name = "cmuTaskDisplayName"
        Me.cmuTaskDisplayName.Size = New System.Drawing.Size(205, 22)
        Me.cmuTaskDisplayName.Text = "Activity Name"
        Me.cmuTaskDisplayName.ToolTipText = "Show the activity name"
        '
        'cmuTaskDisplayProgress
        '
        Me.cmuTaskDisplayProgress.Image = My.Resources.Resources.DisplayTaskProgress1
        Me.cmuTaskDisplayProgress.Name = "cmuTaskDisplayProgress"
        Me.cmuTaskDisplayProgress.Size = New System.Drawing.Size(205, 22)
        Me.cmuTaskDisplayProgress.Text = "Activity Progress"
        Me.cmuTaskDisplayProgress.ToolTipText = "Show Activity Progress"
        '
        'cmuTaskDisplayActivityNotes
        '
        Me.cmuTaskDisplayActivityNotes.Image = My.Resources.Resources.NoteTaskDisplay
        Me.cmuTaskDisplayActivityNotes.Name = "cmuTaskDisplayActivityNotes"
        Me.cmuTaskDisplayActivityNotes.Size = New System.Drawing.Size(205, 22)
        Me.cmuTaskDisplayActivityNotes.Text = "Activity Notes"
        Me.cmuTaskDisplayActivityNotes.ToolTipText = "Display / Hide notes attached to the selected activity"
        '
        'cmuTaskDisplayResourceNames
        '
        Me.cmuTaskDisplayResourceNames.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmuTaskDisplayResourceNamesRight, Me.cmuTaskDisplayResourceNamesUnder})
        Me.cmuTaskDisplayResourceNames.Image = My.Resources.Resources.ResourceDisplay
        Me.cmuTaskDisplayResourceNames.Name = "cmuTaskDisplayResourceNames"
        Me.cmuTaskDisplayResourceNames.Size = New System.Drawing.Size(205, 22)
        Me.cmuTaskDisplayResourceNames.Text = "Resource Names"
        '
        'cmuTaskDisplayResourceNamesRight
        '
        Me.cmuTaskDisplayResourceNamesRight.Image = My.Resources.Resources.DisplayResourceNamesRight
        Me.cmuTaskDisplayResourceNamesRight.Name = "cmuTaskDisplayResourceNamesRight"
        Me.cmuTaskDisplayResourceNamesRight.Size = New System.Drawing.Size(159, 22)
        Me.cmuTaskDisplayResourceNamesRight.Text = "Right of Activity"
        '
        'cmuTaskDisplayResourceNamesUnder
        '
        Me.cmuTaskDisplayResourceNamesUnder.Image = My.Resources.Resources.DisplayResouceNamesUnder
        Me.cmuTaskDisplayResourceNamesUnder.Name = "cmuTaskDisplayResourceNamesUnder"
        Me.cmuTaskDisplayResourceNamesUnder.Size = New System.Drawing.Size(159, 22)
        Me.cmuTaskDisplayResourceNamesUnder.Text = "Under Activity"
        '
        'cmuTaskDisplayAccountingCosts
        '
        Me.cmuTaskDisplayAccountingCosts.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmuTaskDisplayAccountingPlannedValue, Me.cmuTaskDisplayAccountingEarnedValue, Me.cmuTaskDisplayAccountingActualCost})
        Me.cmuTaskDisplayAccountingCosts.Image = My.Resources.Resources.CostAccounting
        Me.cmuTaskDisplayAccountingCosts.Name = "cmuTaskDisplayAccountingCosts"
        Me.cmuTaskDisplayAccountingCosts.Size = New System.Drawing.Size(205, 22)
        Me.cmuTaskDisplayAccountingCosts.Text = "Accounting"
        '
        'cmuTaskDisplayAccountingPlannedValue
        '
        Me.cmuTaskDisplayAccountingPlannedValue.Image = My.Resources.Resources.DisplayPlannedValue
        Me.cmuTaskDisplayAccountingPlannedValue.Name = "cmuTaskDisplayAccountingPlannedValue"
        Me.cmuTaskDisplayAccountingPlannedValue.Size = New System.Drawing.Size(149, 22)
        Me.cmuTaskDisplayAccountingPlannedValue.Text = "Planned Value"
        '
        'cmuTaskDisplayAccountingEarnedValue
        '
        Me.cmuTaskDisplayAccountingEarnedValue.Image = My.Resources.Resources.DisplayEarnedValue
        Me.cmuTaskDisplayAccountingEarnedValue.Name = "cmuTaskDisplayAccountingEarnedValue"
        Me.cmuTaskDisplayAccountingEarnedValue.Size = New System.Drawing.Size(149, 22)
        Me.cmuTaskDisplayAccountingEarnedValue.Text = "Earned Value"
        '
        'cmuTaskDisplayAccountingActualCost
        '
        Me.cmuTaskDisplayAccountingActualCost.Image = My.Resources.Resources.DisplayActualCost
        Me.cmuTaskDisplayAccountingActualCost.Name = "cmuTaskDisplayAccountingActualCost"
    End Sub

End Class
