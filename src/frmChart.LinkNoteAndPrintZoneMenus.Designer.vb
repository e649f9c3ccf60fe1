Partial Class frmChart
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChart))
        cmuTaskDisplayAccountingActualCost.Size = New System.Drawing.Size(149, 22)
        cmuTaskDisplayAccountingActualCost.Text = "Actual Cost"
        ToolStripSeparator51.Name = "ToolStripSeparator51"
        ToolStripSeparator51.Size = New System.Drawing.Size(202, 6)
        cmuTaskDisplayShowHiddenWorkdays.Image = My.Resources.Resources.TaskHiddenWorkDays
        cmuTaskDisplayShowHiddenWorkdays.Name = "cmuTaskDisplayShowHiddenWorkdays"
        cmuTaskDisplayShowHiddenWorkdays.Size = New System.Drawing.Size(205, 22)
        cmuTaskDisplayShowHiddenWorkdays.Text = "Hidden Workdays"
        cmuTaskDisplayShowHiddenWorkdays.ToolTipText = "Hidden Workdays for the Activity Span"
        cmuTaskDisplayTotalFloat.Image = My.Resources.Resources.DisplayTotalFloat1
        cmuTaskDisplayTotalFloat.Name = "cmuTaskDisplayTotalFloat"
        cmuTaskDisplayTotalFloat.Size = New System.Drawing.Size(205, 22)
        cmuTaskDisplayTotalFloat.Text = "Total Float"
        cmuTaskDisplayTotalFloat.ToolTipText = "Display the Total Float for each Activity (must have previously calculated the cr" & _
            "itical path)"
        cmuTaskDisplayShadowTasks.Image = My.Resources.Resources.TaskShadow1
        cmuTaskDisplayShadowTasks.Name = "cmuTaskDisplayShadowTasks"
        cmuTaskDisplayShadowTasks.Size = New System.Drawing.Size(205, 22)
        cmuTaskDisplayShadowTasks.Text = "Shadow Activities"
        ToolStripSeparator52.Name = "ToolStripSeparator52"
        ToolStripSeparator52.Size = New System.Drawing.Size(202, 6)
        cmuTaskDisplayHideCompleted.Image = My.Resources.Resources.TaskHideCompleted
        cmuTaskDisplayHideCompleted.Name = "cmuTaskDisplayHideCompleted"
        cmuTaskDisplayHideCompleted.Size = New System.Drawing.Size(205, 22)
        cmuTaskDisplayHideCompleted.Text = "Hide Complete Activities"
        cmuTaskDisplayHideCompleted.ToolTipText = "Hide completed activities"
        cmuTaskDisplayHighlightNoPreds.Image = My.Resources.Resources.TaskNoPreds
        cmuTaskDisplayHighlightNoPreds.Name = "cmuTaskDisplayHighlightNoPreds"
        cmuTaskDisplayHighlightNoPreds.Size = New System.Drawing.Size(205, 22)
        cmuTaskDisplayHighlightNoPreds.Text = "Activities w/ No Preds"
        cmuTaskDisplayHighlightNoPreds.ToolTipText = "Highlight all activities that have no predecessor relationships"
        cmuTaskDisplayHighlightNoSuccs.Image = My.Resources.Resources.TaskNoSuccs
        cmuTaskDisplayHighlightNoSuccs.Name = "cmuTaskDisplayHighlightNoSuccs"
        cmuTaskDisplayHighlightNoSuccs.Size = New System.Drawing.Size(205, 22)
        cmuTaskDisplayHighlightNoSuccs.Text = "Activities w/ No Succs"
        cmuTaskDisplayHighlightNoSuccs.ToolTipText = "Highlight all activities that have no successor relationships"
        cmuTaskDisplayModifiedTasks.Image = My.Resources.Resources.TaskModified
        cmuTaskDisplayModifiedTasks.Name = "cmuTaskDisplayModifiedTasks"
        cmuTaskDisplayModifiedTasks.Size = New System.Drawing.Size(205, 22)
        cmuTaskDisplayModifiedTasks.Text = "Modified Activities..."
        cmuTaskDisplayModifiedTasks.ToolTipText = "Highlight all activities that have been modified after a date you specify"
        cmuTaskMovement.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {cmuTaskMovementLockTask, cmuTaskMovementLockDays, cmuTaskMovementLockRows, cmuTaskMovementLockTasksWithProgress, ToolStripSeparator35, cmuTaskMovementMaintainPredIntegrity, cmuTaskMovementMaintainSuccIntegrity, ToolStripSeparator49, cmuTaskMovementEnforcePredIntegrity, cmuTaskMovementEnforceSuccIntegrity})
        cmuTaskMovement.Name = "cmuTaskMovement"
        cmuTaskMovement.Size = New System.Drawing.Size(224, 22)
        cmuTaskMovement.Text = "Activity Movement"
        cmuTaskMovementLockTask.Image = My.Resources.Resources.TaskLock
        cmuTaskMovementLockTask.Name = "cmuTaskMovementLockTask"
        cmuTaskMovementLockTask.Size = New System.Drawing.Size(224, 22)
        cmuTaskMovementLockTask.Text = "Lock Activity"
        cmuTaskMovementLockDays.Image = My.Resources.Resources.DayLock
        cmuTaskMovementLockDays.Name = "cmuTaskMovementLockDays"
        cmuTaskMovementLockDays.Size = New System.Drawing.Size(224, 22)
        cmuTaskMovementLockDays.Text = "Lock Days"
        cmuTaskMovementLockRows.Image = My.Resources.Resources.RowLock
        cmuTaskMovementLockRows.Name = "cmuTaskMovementLockRows"
        cmuTaskMovementLockRows.Size = New System.Drawing.Size(224, 22)
        cmuTaskMovementLockRows.Text = "Lock Rows"
        cmuTaskMovementLockTasksWithProgress.Image = My.Resources.Resources.LockStartedTasks
        cmuTaskMovementLockTasksWithProgress.Name = "cmuTaskMovementLockTasksWithProgress"
        cmuTaskMovementLockTasksWithProgress.Size = New System.Drawing.Size(224, 22)
        cmuTaskMovementLockTasksWithProgress.Text = "Lock Activities with Progress"
        ToolStripSeparator35.Name = "ToolStripSeparator35"
        ToolStripSeparator35.Size = New System.Drawing.Size(221, 6)
        cmuTaskMovementMaintainPredIntegrity.Image = My.Resources.Resources.MaintainPredIntegrity16
        cmuTaskMovementMaintainPredIntegrity.Name = "cmuTaskMovementMaintainPredIntegrity"
        cmuTaskMovementMaintainPredIntegrity.Size = New System.Drawing.Size(224, 22)
        cmuTaskMovementMaintainPredIntegrity.Text = "Maintain Pred Integrity"
        cmuTaskMovementMaintainSuccIntegrity.Image = My.Resources.Resources.MaintainSuccIntegrity16
        cmuTaskMovementMaintainSuccIntegrity.Name = "cmuTaskMovementMaintainSuccIntegrity"
        cmuTaskMovementMaintainSuccIntegrity.Size = New System.Drawing.Size(224, 22)
        cmuTaskMovementMaintainSuccIntegrity.Text = "Maintain Succ Integrity"
        ToolStripSeparator49.Name = "ToolStripSeparator49"
        ToolStripSeparator49.Size = New System.Drawing.Size(221, 6)
        cmuTaskMovementEnforcePredIntegrity.Image = My.Resources.Resources.ForcePredIntegrity1
        cmuTaskMovementEnforcePredIntegrity.Name = "cmuTaskMovementEnforcePredIntegrity"
        cmuTaskMovementEnforcePredIntegrity.Size = New System.Drawing.Size(224, 22)
        cmuTaskMovementEnforcePredIntegrity.Text = "Enforce Pred Integrity"
        cmuTaskMovementEnforceSuccIntegrity.Image = My.Resources.Resources.ForceSuccIntegrity1
        cmuTaskMovementEnforceSuccIntegrity.Name = "cmuTaskMovementEnforceSuccIntegrity"
        cmuTaskMovementEnforceSuccIntegrity.Size = New System.Drawing.Size(224, 22)
        cmuTaskMovementEnforceSuccIntegrity.Text = "Enforce Succ Integrity"
        cmuTaskActivityProperties.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {cmuTaskPropertiesClass, cmuTaskPropertiesColor, cmuTaskPropertiesMilestone, cmuTaskPropertiesActivityName})
        cmuTaskActivityProperties.Image = My.Resources.Resources.PropertiesHS
        cmuTaskActivityProperties.Name = "cmuTaskActivityProperties"
        cmuTaskActivityProperties.Size = New System.Drawing.Size(224, 22)
        cmuTaskActivityProperties.Text = "Properties"
        cmuTaskPropertiesClass.Image = My.Resources.Resources.PropertyClass
        cmuTaskPropertiesClass.Name = "cmuTaskPropertiesClass"
        cmuTaskPropertiesClass.Size = New System.Drawing.Size(183, 22)
        cmuTaskPropertiesClass.Text = "Class Properties"
        cmuTaskPropertiesClass.ToolTipText = "View the Activity and Class Properties for the Selected Activity"
        cmuTaskPropertiesColor.Image = My.Resources.Resources.TaskColors
        cmuTaskPropertiesColor.Name = "cmuTaskPropertiesColor"
        cmuTaskPropertiesColor.Size = New System.Drawing.Size(183, 22)
        cmuTaskPropertiesColor.Text = "Chart Activity Colors"
        cmuTaskPropertiesColor.ToolTipText = "View the General Chart Colors for Activities"
        cmuTaskPropertiesMilestone.Image = My.Resources.Resources.PropertiesMileStone
        cmuTaskPropertiesMilestone.Name = "cmuTaskPropertiesMilestone"
        cmuTaskPropertiesMilestone.Size = New System.Drawing.Size(183, 22)
        cmuTaskPropertiesMilestone.Text = "MileStone Properties"
        cmuTaskPropertiesMilestone.ToolTipText = "View Milestone Properties"
        cmuTaskPropertiesActivityName.Image = My.Resources.Resources.PropertiesName
        cmuTaskPropertiesActivityName.ImageTransparentColor = System.Drawing.Color.Magenta
        cmuTaskPropertiesActivityName.Name = "cmuTaskPropertiesActivityName"
        cmuTaskPropertiesActivityName.Size = New System.Drawing.Size(183, 22)
        cmuTaskPropertiesActivityName.Text = "Name Properties"
        cmuTaskPropertiesActivityName.ToolTipText = "View Activity Name Properties"
        cmuTaskSeparatorDetails.Name = "cmuTaskSeparatorDetails"
        cmuTaskSeparatorDetails.Size = New System.Drawing.Size(221, 6)
        cmuTaskDetails.Image = My.Resources.Resources.DisplayTaskNumbers1
        cmuTaskDetails.Name = "cmuTaskDetails"
        cmuTaskDetails.Size = New System.Drawing.Size(224, 22)
        cmuTaskDetails.Text = "Activity Details"
        cmuTaskDetails.ToolTipText = "View Details for the Selected Activity"
        cmuTaskSearchCodes.Image = My.Resources.Resources.TaskSearch
        cmuTaskSearchCodes.Name = "cmuTaskSearchCodes"
        cmuTaskSearchCodes.Size = New System.Drawing.Size(224, 22)
        cmuTaskSearchCodes.Text = "Assign Search Codes"
        cmuTaskSearchCodes.ToolTipText = "Assign Activity Search Codes to Activity  - Create using edit menu"
        cmucboTaskCalendar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmucboTaskCalendar.Name = "cmucboTaskCalendar"
        cmucboTaskCalendar.Size = New System.Drawing.Size(121, 23)
        cmucboTaskCalendar.ToolTipText = "Select Calendar to Change Activity Calendar"
        cmuLink.Items.AddRange(New System.Windows.Forms.ToolStripItem() {cmuLinkRestricted, cmuLinkFS, cmuLinkFF, cmuLinkSS, cmuLinkSF, cmuLinkSeparatorType, cmuLinkResetOffsets, cmuLinkHighLightNegFreeSlack, cmuLinkSeparatorOffsets, cmuLinkDelete, cmuLinkSeparatorProperties, cmuLinkProperties})
        cmuLink.Name = "cmuTask"
        cmuLink.Size = New System.Drawing.Size(202, 221)
        cmuLink.Text = "Task"
        cmuLinkRestricted.Enabled = False
        cmuLinkRestricted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        cmuLinkRestricted.ForeColor = System.Drawing.Color.Red
        cmuLinkRestricted.Name = "cmuLinkRestricted"
        cmuLinkRestricted.Size = New System.Drawing.Size(110, 21)
        cmuLinkRestricted.Text = "USER RESTRICTED   "
        cmuLinkRestricted.ToolTipText = "The active band is user restricted limiting your options"
        cmuLinkFS.Image = My.Resources.Resources.LinkTypeFS
        cmuLinkFS.Name = "cmuLinkFS"
        cmuLinkFS.Size = New System.Drawing.Size(201, 22)
        cmuLinkFS.Tag = "1"
        cmuLinkFS.Text = "Finish-To-Start"
        cmuLinkFS.ToolTipText = "Change the Selected Relationship to FS"
        cmuLinkFF.Image = My.Resources.Resources.LinkTypeFF
        cmuLinkFF.Name = "cmuLinkFF"
        cmuLinkFF.Size = New System.Drawing.Size(201, 22)
        cmuLinkFF.Tag = "0"
        cmuLinkFF.Text = "Finish-To-Finish"
        cmuLinkFF.ToolTipText = "Change the Selected Relationship to FF"
        cmuLinkSS.Image = My.Resources.Resources.LinkStypeSS
        cmuLinkSS.Name = "cmuLinkSS"
        cmuLinkSS.Size = New System.Drawing.Size(201, 22)
        cmuLinkSS.Tag = "3"
        cmuLinkSS.Text = "Start-To-Start"
        cmuLinkSS.ToolTipText = "Change the Selected Relationship to SS"
        cmuLinkSF.Image = My.Resources.Resources.LinkTypeSF
        cmuLinkSF.Name = "cmuLinkSF"
        cmuLinkSF.Size = New System.Drawing.Size(201, 22)
        cmuLinkSF.Tag = "2"
        cmuLinkSF.Text = "Start-To-Finish"
        cmuLinkSF.ToolTipText = "Change the Selected Relationship to SF"
        cmuLinkSeparatorType.Name = "cmuLinkSeparatorType"
        cmuLinkSeparatorType.Size = New System.Drawing.Size(198, 6)
        cmuLinkResetOffsets.Name = "cmuLinkResetOffsets"
        cmuLinkResetOffsets.Size = New System.Drawing.Size(201, 22)
        cmuLinkResetOffsets.Text = "Reset Offsets"
        cmuLinkResetOffsets.ToolTipText = "Zero Out any User Offsets for the Selected Relationship"
        cmuLinkHighLightNegFreeSlack.Name = "cmuLinkHighLightNegFreeSlack"
        cmuLinkHighLightNegFreeSlack.Size = New System.Drawing.Size(201, 22)
        cmuLinkHighLightNegFreeSlack.Text = "Highlight Neg FreeSlack"
        cmuLinkSeparatorOffsets.Name = "cmuLinkSeparatorOffsets"
        cmuLinkSeparatorOffsets.Size = New System.Drawing.Size(198, 6)
        cmuLinkDelete.Image = My.Resources.Resources.DeleteHS
        cmuLinkDelete.Name = "cmuLinkDelete"
        cmuLinkDelete.Size = New System.Drawing.Size(201, 22)
        cmuLinkDelete.Text = "Delete"
        cmuLinkDelete.ToolTipText = "Delete the Selected Relationships"
        cmuLinkSeparatorProperties.Name = "cmuLinkSeparatorProperties"
        cmuLinkSeparatorProperties.Size = New System.Drawing.Size(198, 6)
        cmuLinkProperties.Image = My.Resources.Resources.PropertiesHS
        cmuLinkProperties.Name = "cmuLinkProperties"
        cmuLinkProperties.Size = New System.Drawing.Size(201, 22)
        cmuLinkProperties.Text = "Properties"
        cmuLinkProperties.ToolTipText = "View Relationship Properties"
        cmuPasteTasks.Items.AddRange(New System.Windows.Forms.ToolStripItem() {cmuPasteTasksBtn})
        cmuPasteTasks.Name = "ContextMenuStrip1"
        cmuPasteTasks.Size = New System.Drawing.Size(135, 26)
        cmuPasteTasksBtn.Image = My.Resources.Resources.PasteHS
        cmuPasteTasksBtn.Name = "cmuPasteTasksBtn"
        cmuPasteTasksBtn.Size = New System.Drawing.Size(134, 22)
        cmuPasteTasksBtn.Text = "Paste Tasks"
        errProvider.ContainerControl = Me
        tspLink.Dock = System.Windows.Forms.DockStyle.Bottom
        tspLink.Location = New System.Drawing.Point(0, 606)
        tspLink.Name = "tspLink"
        tspLink.Orientation = System.Windows.Forms.Orientation.Horizontal
        tspLink.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        tspLink.Size = New System.Drawing.Size(1014, 0)
        cmuFence.Items.AddRange(New System.Windows.Forms.ToolStripItem() {tsiFenceSelectAllInside, tsiFenceSelectAllOutside, ToolStripSeparator12, tsiFenceZoom})
        cmuFence.Name = "cmuFence"
        cmuFence.Size = New System.Drawing.Size(167, 76)
        tsiFenceSelectAllInside.Image = My.Resources.Resources.FenceInside
        tsiFenceSelectAllInside.Name = "tsiFenceSelectAllInside"
        tsiFenceSelectAllInside.Size = New System.Drawing.Size(166, 22)
        tsiFenceSelectAllInside.Text = "Select All Inside"
        tsiFenceSelectAllOutside.Image = My.Resources.Resources.FenceOutside
        tsiFenceSelectAllOutside.Name = "tsiFenceSelectAllOutside"
        tsiFenceSelectAllOutside.Size = New System.Drawing.Size(166, 22)
        tsiFenceSelectAllOutside.Text = "Select All Outside"
        ToolStripSeparator12.Name = "ToolStripSeparator12"
        ToolStripSeparator12.Size = New System.Drawing.Size(163, 6)
        tsiFenceZoom.Image = My.Resources.Resources.ZoomWindow
        tsiFenceZoom.Name = "tsiFenceZoom"
        tsiFenceZoom.Size = New System.Drawing.Size(166, 22)
        tsiFenceZoom.Text = "Zoom Window"
        cmuTextBox.Items.AddRange(New System.Windows.Forms.ToolStripItem() {cmuTextBoxCut, cmuTextBoxCopy, cmuTextBoxEdit, tssTextBoxEditHide, cmuTextBoxHide, tssTextBoxHideDelete, cmuTextBoxDelete, tssTextBoxDeleteAttach, cmuTextBoxAttach, cmuTextBoxDetach, tssTextBoxDetachProperties, cmuTextBoxProperties})
        cmuTextBox.Name = "cmuTask"
        cmuTextBox.Size = New System.Drawing.Size(128, 204)
        cmuTextBox.Text = "Task"
        cmuTextBoxCut.Image = My.Resources.Resources.CutHS
        cmuTextBoxCut.Name = "cmuTextBoxCut"
        cmuTextBoxCut.Size = New System.Drawing.Size(127, 22)
        cmuTextBoxCut.Text = "Cut"
        cmuTextBoxCut.ToolTipText = "Cut the selected text box from the chart"
        cmuTextBoxCopy.Image = My.Resources.Resources.CopyHS
        cmuTextBoxCopy.Name = "cmuTextBoxCopy"
        cmuTextBoxCopy.Size = New System.Drawing.Size(127, 22)
        cmuTextBoxCopy.Text = "Copy"
        cmuTextBoxCopy.ToolTipText = "Copy the selected text box to the clip board buffer"
        cmuTextBoxEdit.Image = CType(resources.GetObject("cmuTextBoxEdit.Image"), System.Drawing.Image)
        cmuTextBoxEdit.Name = "cmuTextBoxEdit"
        cmuTextBoxEdit.Size = New System.Drawing.Size(127, 22)
        cmuTextBoxEdit.Text = "Edit"
        cmuTextBoxEdit.ToolTipText = "Edit the selected note"
        tssTextBoxEditHide.Name = "tssTextBoxEditHide"
        tssTextBoxEditHide.Size = New System.Drawing.Size(124, 6)
        cmuTextBoxHide.Image = CType(resources.GetObject("cmuTextBoxHide.Image"), System.Drawing.Image)
        cmuTextBoxHide.Name = "cmuTextBoxHide"
        cmuTextBoxHide.Size = New System.Drawing.Size(127, 22)
        cmuTextBoxHide.Text = "Hide"
        cmuTextBoxHide.ToolTipText = "Hide the selected note"
        tssTextBoxHideDelete.Name = "tssTextBoxHideDelete"
        tssTextBoxHideDelete.Size = New System.Drawing.Size(124, 6)
        cmuTextBoxDelete.Image = My.Resources.Resources.DeleteHS
        cmuTextBoxDelete.Name = "cmuTextBoxDelete"
        cmuTextBoxDelete.Size = New System.Drawing.Size(127, 22)
        cmuTextBoxDelete.Text = "Delete"
        cmuTextBoxDelete.ToolTipText = "Delete the selected note"
        tssTextBoxDeleteAttach.Name = "tssTextBoxDeleteAttach"
        tssTextBoxDeleteAttach.Size = New System.Drawing.Size(124, 6)
        cmuTextBoxAttach.Image = My.Resources.Resources.TextBoxAttach
        cmuTextBoxAttach.Name = "cmuTextBoxAttach"
        cmuTextBoxAttach.Size = New System.Drawing.Size(127, 22)
        cmuTextBoxAttach.Text = "Attach"
        cmuTextBoxAttach.ToolTipText = "Attach Note To Band, Activity, or Marker Line"
        cmuTextBoxDetach.Image = My.Resources.Resources.TextBoxDetach
        cmuTextBoxDetach.Name = "cmuTextBoxDetach"
        cmuTextBoxDetach.Size = New System.Drawing.Size(127, 22)
        cmuTextBoxDetach.Text = "Detach"
        cmuTextBoxDetach.ToolTipText = "Detach Note from Band, Activity, or Marker Line"
        tssTextBoxDetachProperties.Name = "tssTextBoxDetachProperties"
        tssTextBoxDetachProperties.Size = New System.Drawing.Size(124, 6)
        cmuTextBoxProperties.Image = My.Resources.Resources.PropertiesHS
        cmuTextBoxProperties.Name = "cmuTextBoxProperties"
        cmuTextBoxProperties.Size = New System.Drawing.Size(127, 22)
        cmuTextBoxProperties.Text = "Properties"
        cmuTextBoxProperties.ToolTipText = "Display the properties for the selected text box"
        cmuMarkerLine.Items.AddRange(New System.Windows.Forms.ToolStripItem() {cmuMarkerLineDelete, ToolStripSeparator24, cmuMarkerLineProjectStart, cmuMarkerLineProjectEnd, cmuMarkerLineProjectUpdate, ToolStripSeparator30, cmuAddMarkerLineNote, ToolStripSeparator25, cmuMarkerLineAcceptEarlyStart, cmuMarkerLineAcceptLateStart, cmuMarkerLineUpdateSeparator, cmuMarkerLineProperties, cmuMarkerLinesAnchorLines})
        cmuMarkerLine.Name = "cmuTask"
        cmuMarkerLine.Size = New System.Drawing.Size(214, 226)
        cmuMarkerLine.Text = "Task"
        cmuMarkerLineDelete.Image = My.Resources.Resources.DeleteHS
        cmuMarkerLineDelete.Name = "cmuMarkerLineDelete"
        cmuMarkerLineDelete.Size = New System.Drawing.Size(213, 22)
        cmuMarkerLineDelete.Text = "Delete"
        cmuMarkerLineDelete.ToolTipText = "Delete the selected marker line"
        ToolStripSeparator24.Name = "ToolStripSeparator24"
        ToolStripSeparator24.Size = New System.Drawing.Size(210, 6)
        cmuMarkerLineProjectStart.Image = My.Resources.Resources.ProjectStartLine
        cmuMarkerLineProjectStart.Name = "cmuMarkerLineProjectStart"
        cmuMarkerLineProjectStart.Size = New System.Drawing.Size(213, 22)
        cmuMarkerLineProjectStart.Text = "Set As Project Start"
        cmuMarkerLineProjectStart.ToolTipText = "Link Marker Line to Project Start"
        cmuMarkerLineProjectEnd.Image = My.Resources.Resources.ProjectEndLine
        cmuMarkerLineProjectEnd.Name = "cmuMarkerLineProjectEnd"
        cmuMarkerLineProjectEnd.Size = New System.Drawing.Size(213, 22)
        cmuMarkerLineProjectEnd.Text = "Set as Project End"
        cmuMarkerLineProjectEnd.ToolTipText = "Link Marker Line To Project End"
        cmuMarkerLineProjectUpdate.Image = My.Resources.Resources.ProgressUpdateDisplay
        cmuMarkerLineProjectUpdate.Name = "cmuMarkerLineProjectUpdate"
        cmuMarkerLineProjectUpdate.Size = New System.Drawing.Size(213, 22)
        cmuMarkerLineProjectUpdate.Text = "Set as Project Update"
        cmuMarkerLineProjectUpdate.ToolTipText = "Link Marker Line to Current Update"
        ToolStripSeparator30.Name = "ToolStripSeparator30"
        ToolStripSeparator30.Size = New System.Drawing.Size(210, 6)
        cmuAddMarkerLineNote.Image = CType(resources.GetObject("cmuAddMarkerLineNote.Image"), System.Drawing.Image)
        cmuAddMarkerLineNote.Name = "cmuAddMarkerLineNote"
        cmuAddMarkerLineNote.Size = New System.Drawing.Size(213, 22)
        cmuAddMarkerLineNote.Text = "Add Marker Line Note"
        cmuAddMarkerLineNote.ToolTipText = "Add a note to the selected marker line"
        ToolStripSeparator25.Name = "ToolStripSeparator25"
        ToolStripSeparator25.Size = New System.Drawing.Size(210, 6)
        cmuMarkerLineAcceptEarlyStart.Image = My.Resources.Resources.EarlyStartDisplayAccept
        cmuMarkerLineAcceptEarlyStart.Name = "cmuMarkerLineAcceptEarlyStart"
        cmuMarkerLineAcceptEarlyStart.Size = New System.Drawing.Size(213, 22)
        cmuMarkerLineAcceptEarlyStart.Text = "Update Activites to ES..."
        cmuMarkerLineAcceptEarlyStart.ToolTipText = "Update activities to the early start dates for the latest critical path calculatio" & _
            "n"
        cmuMarkerLineAcceptLateStart.Image = My.Resources.Resources.LateStartDisplayAccept
        cmuMarkerLineAcceptLateStart.Name = "cmuMarkerLineAcceptLateStart"
        cmuMarkerLineAcceptLateStart.Size = New System.Drawing.Size(213, 22)
        cmuMarkerLineAcceptLateStart.Text = "Update Activities to LS..."
        cmuMarkerLineAcceptLateStart.ToolTipText = "Update activities to the late start dates for the last critical path calculation"
        cmuMarkerLineUpdateSeparator.Name = "cmuMarkerLineUpdateSeparator"
        cmuMarkerLineUpdateSeparator.Size = New System.Drawing.Size(210, 6)
        cmuMarkerLineProperties.Image = My.Resources.Resources.PropertiesHS
        cmuMarkerLineProperties.Name = "cmuMarkerLineProperties"
        cmuMarkerLineProperties.Size = New System.Drawing.Size(213, 22)
        cmuMarkerLineProperties.Text = "Properties"
        cmuMarkerLineProperties.ToolTipText = "Display the Property Dialog Window for Marker Lines"
        cmuMarkerLinesAnchorLines.Image = My.Resources.Resources.DisplayMarkerLineAnchorLines
        cmuMarkerLinesAnchorLines.Name = "cmuMarkerLinesAnchorLines"
        cmuMarkerLinesAnchorLines.Size = New System.Drawing.Size(213, 22)
        cmuMarkerLinesAnchorLines.Text = "Marker Lines Anchor Lines"
        cmuMarkerLinesAnchorLines.ToolTipText = "Display Anchor Lines for All Marker Lines"
        cmuPrintZone.Items.AddRange(New System.Windows.Forms.ToolStripItem() {cmuPrintZoneProperties, cmuPrintZoneShowPrintZones, cmuPrintZoneHidePrintZones, ToolStripSeparator19, cmuPrintZoneCopy, cmuPrintZonePaste, cmuPrintZoneDelete})
        cmuPrintZone.Name = "cmuTask"
        cmuPrintZone.Size = New System.Drawing.Size(183, 142)
        cmuPrintZone.Text = "Task"
        cmuPrintZoneProperties.Image = My.Resources.Resources.PropertiesHS
        cmuPrintZoneProperties.Name = "cmuPrintZoneProperties"
        cmuPrintZoneProperties.Size = New System.Drawing.Size(182, 22)
        cmuPrintZoneProperties.Text = "PrintZone Properties"
        cmuPrintZoneShowPrintZones.Image = My.Resources.Resources.PrintZoneShow
        cmuPrintZoneShowPrintZones.Name = "cmuPrintZoneShowPrintZones"
        cmuPrintZoneShowPrintZones.Size = New System.Drawing.Size(182, 22)
        cmuPrintZoneShowPrintZones.Text = "Show Print Zones"
        cmuPrintZoneHidePrintZones.Image = My.Resources.Resources.PrintZoneHide
        cmuPrintZoneHidePrintZones.Name = "cmuPrintZoneHidePrintZones"
        cmuPrintZoneHidePrintZones.Size = New System.Drawing.Size(182, 22)
        cmuPrintZoneHidePrintZones.Text = "Hide Print Zones"
        ToolStripSeparator19.Name = "ToolStripSeparator19"
        ToolStripSeparator19.Size = New System.Drawing.Size(179, 6)
        cmuPrintZoneCopy.Image = My.Resources.Resources.PrintZoneCopy
        cmuPrintZoneCopy.Name = "cmuPrintZoneCopy"
        cmuPrintZoneCopy.Size = New System.Drawing.Size(182, 22)
        cmuPrintZoneCopy.Text = "PrintZone Copy"
        cmuPrintZonePaste.Image = My.Resources.Resources.PrintZonePaste
        cmuPrintZonePaste.Name = "cmuPrintZonePaste"
        cmuPrintZonePaste.Size = New System.Drawing.Size(182, 22)
        cmuPrintZonePaste.Text = "PrintZone Paste"
        cmuPrintZoneDelete.Image = My.Resources.Resources.DeleteHS
        cmuPrintZoneDelete.Name = "cmuPrintZoneDelete"
        cmuPrintZoneDelete.Size = New System.Drawing.Size(182, 22)
        cmuPrintZoneDelete.Text = "PrintZone Delete"
        cmuTaskName.Items.AddRange(New System.Windows.Forms.ToolStripItem() {cmuTaskNameProperties})
        cmuTaskName.Name = "cmuTaskName"
        cmuTaskName.Size = New System.Drawing.Size(190, 26)
        cmuTaskNameProperties.Image = My.Resources.Resources.PropertiesName
        cmuTaskNameProperties.Name = "cmuTaskNameProperties"
        cmuTaskNameProperties.Size = New System.Drawing.Size(189, 22)
        cmuTaskNameProperties.Text = "Task Name Properties"
        cmuBandName.Items.AddRange(New System.Windows.Forms.ToolStripItem() {cmuBandNameProperties})
        cmuBandName.Name = "cmuBandName"
        cmuBandName.Size = New System.Drawing.Size(193, 26)
        cmuBandNameProperties.Image = My.Resources.Resources.PropertiesName
        cmuBandNameProperties.Name = "cmuBandNameProperties"
        cmuBandNameProperties.Size = New System.Drawing.Size(192, 22)
        cmuBandNameProperties.Text = "Band Name Properties"
        tmrAutoSave.Enabled = True
        tmrAutoSave.Interval = 60000
        tmrAutoSaveFlashOn.Interval = 1000
        tmrAutoSaveFlashOff.Interval = 500
        OpenFileDialog.DefaultExt = "*.mpp"
        OpenFileDialog.Filter = "MS Project Files (*.mpp)|*.mpp|All Files (*.*)|*.*"
        cmuImage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {cmuImageDelete, cmuImageProperties})
        cmuImage.Name = "cmuImage"
        cmuImage.Size = New System.Drawing.Size(128, 48)
        cmuImageDelete.Image = My.Resources.Resources.DeleteHS
        cmuImageDelete.Name = "cmuImageDelete"
        cmuImageDelete.Size = New System.Drawing.Size(127, 22)
        cmuImageDelete.Text = "Delete"
        cmuImageProperties.Image = My.Resources.Resources.PropertiesHS
        cmuImageProperties.Name = "cmuImageProperties"
        cmuImageProperties.Size = New System.Drawing.Size(127, 22)
        cmuImageProperties.Text = "Properties"
        SaveFileDialog.DefaultExt = "cdf"
        SaveFileDialog.FileName = "Dalrelia001.cdf"
        SaveFileDialog.Filter = "Dalrelia Data Files (*.cdf)|*.cdf|All Files (*.*)|*.*"
        SaveFileDialog.InitialDirectory = "Dalrelia"
        SaveFileDialog.Title = "Save Dalrelia Project File"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1014, 606)
        Me.Controls.Add(Me.tscChart)
        Me.Controls.Add(Me.tspLink)
        Me.Controls.Add(Me.msMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmChart"
        Me.msMain.ResumeLayout(False)
        Me.msMain.PerformLayout()
        Me.tscChart.BottomToolStripPanel.ResumeLayout(False)
        Me.tscChart.BottomToolStripPanel.PerformLayout()
        Me.tscChart.ContentPanel.ResumeLayout(False)
        Me.tscChart.LeftToolStripPanel.ResumeLayout(False)
        Me.tscChart.LeftToolStripPanel.PerformLayout()
        Me.tscChart.RightToolStripPanel.ResumeLayout(False)
        Me.tscChart.RightToolStripPanel.PerformLayout()
        Me.tscChart.TopToolStripPanel.ResumeLayout(False)
        Me.tscChart.TopToolStripPanel.PerformLayout()
        Me.tscChart.ResumeLayout(False)
        Me.tscChart.PerformLayout()
        Me.ssLinkSelected.ResumeLayout(False)
        Me.ssLinkSelected.PerformLayout()
        Me.ssTaskSelected.ResumeLayout(False)
        Me.ssTaskSelected.PerformLayout()
        Me.ssSelectedNote.ResumeLayout(False)
        Me.ssSelectedNote.PerformLayout()
        Me.ssBandSelected.ResumeLayout(False)
        Me.ssBandSelected.PerformLayout()
        Me.ssMouseAt.ResumeLayout(False)
        Me.ssMouseAt.PerformLayout()
        Me.ssCalendarSelected.ResumeLayout(False)
        Me.ssCalendarSelected.PerformLayout()
        Me.spcChart.Panel1.ResumeLayout(False)
        Me.spcChart.Panel1.PerformLayout()
        Me.spcChart.Panel2.ResumeLayout(False)
        Me.spcChart.ResumeLayout(False)
        CType(Me.tbrChartRowHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmuRowHeight.ResumeLayout(False)
        Me.spcChartResources.Panel1.ResumeLayout(False)
        Me.spcChartResources.Panel1.PerformLayout()
        Me.spcChartResources.Panel2.ResumeLayout(False)
        Me.spcChartResources.ResumeLayout(False)
        Me.pnlRichTextBox.ResumeLayout(False)
        Me.pnlRichTextBox.PerformLayout()
        Me.tbRichText.ResumeLayout(False)
        Me.tbRichText.PerformLayout()
        CType(Me.pbxChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxResources, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcCalendar.Panel1.ResumeLayout(False)
        Me.spcCalendar.Panel1.PerformLayout()
        Me.spcCalendar.Panel2.ResumeLayout(False)
        Me.spcCalendar.ResumeLayout(False)
        Me.tsHideActivitiesAndEmptyRows.ResumeLayout(False)
        Me.tsHideActivitiesAndEmptyRows.PerformLayout()
        CType(Me.pbxCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmuCalendar.ResumeLayout(False)
        Me.pnlActiveProject.ResumeLayout(False)
        Me.pnlActiveProject.PerformLayout()
        Me.tsTaskDefault.ResumeLayout(False)
        Me.tsTaskDefault.PerformLayout()
        Me.tsExpandCollapseBands.ResumeLayout(False)
        Me.tsExpandCollapseBands.PerformLayout()
        Me.tsTaskSnap.ResumeLayout(False)
        Me.tsTaskSnap.PerformLayout()
        Me.tsPrintZones.ResumeLayout(False)
        Me.tsPrintZones.PerformLayout()
        Me.tsTaskPropertiesMove.ResumeLayout(False)
        Me.tsTaskPropertiesMove.PerformLayout()
        Me.tsTaskFilters.ResumeLayout(False)
        Me.tsTaskFilters.PerformLayout()
        Me.tsChartRows.ResumeLayout(False)
        Me.tsChartRows.PerformLayout()
        Me.tsRtbText.ResumeLayout(False)
        Me.tsRtbText.PerformLayout()
        Me.tsChartView.ResumeLayout(False)
        Me.tsChartView.PerformLayout()
        Me.tsLinkView.ResumeLayout(False)
        Me.tsLinkView.PerformLayout()
        Me.tsTaskView.ResumeLayout(False)
        Me.tsTaskView.PerformLayout()
        Me.tsBands.ResumeLayout(False)
        Me.tsBands.PerformLayout()
        Me.tsFence.ResumeLayout(False)
        Me.tsFence.PerformLayout()
        Me.tsLinkType.ResumeLayout(False)
        Me.tsLinkType.PerformLayout()
        Me.tsChartScale.ResumeLayout(False)
        Me.tsChartScale.PerformLayout()
        Me.tsNoteView.ResumeLayout(False)
        Me.tsNoteView.PerformLayout()
        Me.tsCriticalPath.ResumeLayout(False)
        Me.tsCriticalPath.PerformLayout()
        Me.cmuChart.ResumeLayout(False)
        Me.cmuChart.PerformLayout()
        Me.cmuBand.ResumeLayout(False)
        Me.cmuBand.PerformLayout()
        Me.cmuTask.ResumeLayout(False)
        Me.cmuTask.PerformLayout()
        Me.cmuLink.ResumeLayout(False)
        Me.cmuLink.PerformLayout()
        Me.cmuPasteTasks.ResumeLayout(False)
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmuFence.ResumeLayout(False)
        Me.cmuTextBox.ResumeLayout(False)
        Me.cmuMarkerLine.ResumeLayout(False)
        Me.cmuPrintZone.ResumeLayout(False)
        Me.cmuTaskName.ResumeLayout(False)
        Me.cmuBandName.ResumeLayout(False)
        Me.cmuImage.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
