Option Strict Off
Option Explicit On

Imports Dalrelia.DalreliaGeneral

Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

#Region " Chart Menu Variables "

    ''' <summary>
    ''' True while an Opening handler shows the project's max band sub-level in a context menu
    ''' combo, so that change is not taken for the user's choice.
    ''' </summary>
    Private mLoadingMaxBandSubLevel As Boolean

#End Region

#Region " File Menu "

    ''' <summary>
    ''' Saves the project to the file it was opened from or last saved to; a project never saved
    ''' asks for a file.
    ''' </summary>
    Private Sub mnuSaveProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveProject.Click
        ofMain.SaveProject(mProject)
    End Sub

    ''' <summary>
    ''' Always asks for the file: without an opened file name the main window's save asks for one.
    ''' When the user cancels, the project keeps the file it had.
    ''' </summary>
    Private Sub mnuSaveProjectAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveProjectAs.Click
        Dim lOpenedFileName As String = mProject.mOpenedFileName
        mProject.mOpenedFileName = ""
        ofMain.SaveProject(mProject)
        If mProject.mOpenedFileName = "" Then mProject.mOpenedFileName = lOpenedFileName
    End Sub

    ''' <summary>
    ''' Closing the chart closes its project; FormClosing asks whether to save it first.
    ''' </summary>
    Private Sub mnuCloseProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseProject.Click
        Me.Close()
    End Sub

#End Region

#Region " Chart Context Menu "

    ''' <summary>
    ''' The chart menu acts on the active band and on the row and day under the mouse. Its check
    ''' marks are set from the project before it shows.
    ''' </summary>
    Private Sub cmuChart_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmuChart.Opening
        ofMain.SetActiveProject(mProject)

        cmuChartRestricted.Visible = False
        If Not mActiveBand Is Nothing Then cmuChartRestricted.Visible = mActiveBand.UserRestricted

        With mProject.PropertiesChart
            cmuChartDisplayRowNumbers.Checked = .ChartRowNumbers
            cmuChartDisplayBackgroundStripes.Checked = .ChartRowBackGroundStrips
            cmuChartDisplayBandNamesOnRows.Checked = .DisplayBandNamesOnRows
            cmuChartDisplayBandSummaryBars.Checked = .DisplayBandSummaryBars
            cmuChartDisplayBandSummaryBackground.Checked = .BandLineBackground
            cmuChartTaskMovementLockTasksWithProgress.Checked = Not .ChartAllowStartedTasksToBeMoved
        End With
        With mProject
            cmuChartTaskMovementLockDays.Checked = .mMoveLockDay
            cmuChartTaskMovementLockRows.Checked = .mMoveLockRow
            cmuChartTaskMovementMaintainPredIntegrity.Checked = .sChartMaintainPredecessorIntegrity
            cmuChartTaskMovementMaintainSuccIntegrity.Checked = .sChartMaintainSuccessorIntegrity
        End With
        ShowMaxBandSubLevel(cmuChartDisplayMaxBandSubLevel)
    End Sub

    Private Sub cmuChartCreateTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuChartCreateTask.Click
        CreateTaskAtMouse(False)
    End Sub

    Private Sub cmuChartCreateMilestone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuChartCreateMilestone.Click
        CreateTaskAtMouse(True)
    End Sub

    ''' <summary>
    ''' Creates an activity (or a milestone) of the active band on the row and at the day where the
    ''' chart menu was opened. It takes the class, duration type and duration of the New Activity
    ''' toolbar; a milestone starts and finishes on that day. The new activity is left selected.
    ''' </summary>
    Private Function CreateTaskAtMouse(ByVal pMilestone As Boolean) As cTask
        ' The limit is checked against the activity count, as for new bands.
        If mTasks.Count >= DalreliaMaximumActivities Then
            MsgBox("Trial Version - Maximum Activity Count Reached")
            Return Nothing
        End If
        If mouseAtRow Is Nothing Or mouseAtDay Is Nothing Then
            MsgBox("Cannot Create Activity on Selected Chart Row", MsgBoxStyle.Information)
            Return Nothing
        End If
        If mActiveBand Is Nothing Then
            MsgBox("Cannot Create Activity - No Band Selected", MsgBoxStyle.Information)
            Return Nothing
        End If
        If mActiveBand.UserRestricted Then
            MsgBox("Cannot Create Activity in User Restricted Band", MsgBoxStyle.Information)
            Return Nothing
        End If
        If mProject.sProjectRequireCheckoutCheckin And Not mActiveBand.CheckedOut Then
            MsgBox("Cannot Create Activity in Selected Band - Not Checked Out", MsgBoxStyle.Information)
            Return Nothing
        End If

        Dim lName As String = "New Activity"
        If pMilestone Then lName = "New Milestone"
        Dim lTask As New cTask(mProject, 0, lName, mouseAtDay, mouseAtDay, mProject.DefaultTaskProperties, pMilestone)

        ' The finish is the last day of the default duration, counted in work days or calendar
        ' days after the duration type. A duration of part of a day takes one day.
        If Not pMilestone Then
            Dim lDays As Integer = CInt(Math.Ceiling(mProject.PropertiesChart.ChartDefaultTaskDuration.Days))
            If lDays > 1 Then
                Dim lFinishDay As cCalendarDay = lTask.WorkOrSpanDayFromStart(lDays - 1)
                If Not lFinishDay Is Nothing Then lTask.FinishDay = lFinishDay
            End If
            ' Reading Duration stores the duration of the new span, as the constructor does.
            Dim lDuration As Long = lTask.Duration
        End If

        ' The activity goes into the project's list, the row's list and the band's list, as a
        ' split or pasted activity does.
        With lTask
            .Created = Now.Date
            .TaskRow = CInt(mouseAtRow.ID)
            .Band = mActiveBand
            .ChartRow = mouseAtRow
        End With
        mTasks.Add(lTask, False)
        mouseAtRow.Tasks.Add(lTask, False)
        mActiveBand.TaskAdd(lTask, True)

        ResetSelections()
        SelectTask(lTask)
        pbxChartRefresh()
        Return lTask
    End Function

    ''' <summary>
    ''' Clears the impacted highlight of the activities of every band.
    ''' </summary>
    Private Sub cmuChartClearImpactedActivities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuChartClearImpactedActivities.Click, tsbClearImpactedTasks.Click
        ImpactedTasksClear(Nothing)
    End Sub

    Private Sub cmuChartDisplayMaxBandSubLevel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuChartDisplayMaxBandSubLevel.SelectedIndexChanged
        SetMaxBandSubLevelFromCombo(cmuChartDisplayMaxBandSubLevel)
    End Sub

#End Region

#Region " Activity Context Menu "

    ''' <summary>
    ''' The activity menu acts on the selected activity. The restricted marker, the check marks and
    ''' the calendar list are set from it and from the project before the menu shows.
    ''' </summary>
    Private Sub cmuTask_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmuTask.Opening
        ofMain.SetActiveProject(mProject)

        cmuTaskRestricted.Visible = False
        cmuTaskMovementLockTask.Checked = False
        If Not mSelectedTask Is Nothing Then
            cmuTaskRestricted.Visible = mSelectedTask.UserRestricted
            cmuTaskMovementLockTask.Checked = mSelectedTask.Frozen
        End If

        With mProject
            cmuTaskDisplayNumber.Checked = .mDisplayTaskNumbers
            cmuTaskDisplayName.Checked = .mDisplayTaskNames
            cmuTaskDisplayProgress.Checked = .mDisplayTaskProgress
            cmuTaskMovementLockDays.Checked = .mMoveLockDay
            cmuTaskMovementLockRows.Checked = .mMoveLockRow
            cmuTaskMovementLockTasksWithProgress.Checked = Not .PropertiesChart.ChartAllowStartedTasksToBeMoved
            cmuTaskMovementMaintainPredIntegrity.Checked = .sChartMaintainPredecessorIntegrity
            cmuTaskMovementMaintainSuccIntegrity.Checked = .sChartMaintainSuccessorIntegrity
        End With

        LoadTaskCalendars()
    End Sub

    ''' <summary>
    ''' Once the activity menu is closed, changes of its calendar list no longer count as a
    ''' calendar chosen for the activity.
    ''' </summary>
    Private Sub cmuTask_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles cmuTask.Closed
        tCalendarIDsLoaded = False
    End Sub

    ''' <summary>
    ''' Fills the calendar list of the activity menu with the project's calendars and shows the
    ''' selected activity's calendar. tCalendarIDsLoaded is False while the list is filled, so
    ''' cmucboTaskCalendar_SelectedIndexChanged leaves the activity alone until the user picks.
    ''' </summary>
    Private Sub LoadTaskCalendars()
        tCalendarIDsLoaded = False
        With cmucboTaskCalendar
            .Items.Clear()
            For Each lCalendar As cCalendar In mProjSpan.Calendars.CalendarList
                .Items.Add(lCalendar)
            Next
            If Not mSelectedTask Is Nothing Then
                If Not mSelectedTask.TaskCalendar Is Nothing Then
                    ' The calendar's ZID is its place in the calendar list.
                    Dim lCalZ As Integer = mSelectedTask.TaskCalendar.CalZIndex
                    If lCalZ >= 0 And lCalZ < .Items.Count Then .SelectedIndex = lCalZ
                End If
            End If
        End With
        tCalendarIDsLoaded = True
    End Sub

    ''' <summary>
    ''' Link mode: the next activity clicked on the chart becomes the predecessor of the selected
    ''' activity. Escape leaves the mode.
    ''' </summary>
    Private Sub cmuTaskLinkToPredecessor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskLinkToPredecessor.Click
        If mSelectedTask Is Nothing Then Exit Sub
        mSelectingPredecessor = True
        mSelectingSuccessor = False
        mSuccessorLinkTask = mSelectedTask
        mPredecessorLinkTask = Nothing
        ofMain.sslCommand.Text = "Select Predecessor for Activity: " & mSelectedTask.ID & "-" & mSelectedTask.Name & "  (Escape to Cancel)"
    End Sub

    ''' <summary>
    ''' Link mode: the next activity clicked on the chart becomes the successor of the selected
    ''' activity. Escape leaves the mode.
    ''' </summary>
    Private Sub cmuTaskLinkToSuccessor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskLinkToSuccessor.Click
        If mSelectedTask Is Nothing Then Exit Sub
        mSelectingSuccessor = True
        mSelectingPredecessor = False
        mPredecessorLinkTask = mSelectedTask
        mSuccessorLinkTask = Nothing
        ofMain.sslCommand.Text = "Select Successor for Activity: " & mSelectedTask.ID & "-" & mSelectedTask.Name & "  (Escape to Cancel)"
    End Sub

    ''' <summary>
    ''' Copies the selected activities (with the links between them) for a later paste.
    ''' </summary>
    Private Sub cmuTaskCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskCopy.Click
        CopySelectedTasks()
    End Sub

    ''' <summary>
    ''' Copies the selected activities, then deletes them after the user agrees.
    ''' </summary>
    Private Sub cmuTaskCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskCut.Click
        If CopySelectedTasks() Then DeleteTasks()
    End Sub

    Private Function CopySelectedTasks() As Boolean
        Dim lTasks As colTasks = TasksToDrag()
        If lTasks.Count = 0 Then Return False
        ' Clone is the copy made for cut and paste; it also keeps the links between the copies.
        mCopiedTasks = lTasks.Clone(mProject)
        Return True
    End Function

    Private Sub cmuTaskDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskDelete.Click
        DeleteTasks()
    End Sub

#End Region

#Region " Band and Link Context Menus "

    ''' <summary>
    ''' The band menu acts on the selected band; its marker and check marks are set before it
    ''' shows.
    ''' </summary>
    Private Sub cmuBand_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmuBand.Opening
        ofMain.SetActiveProject(mProject)

        cmuBandRestricted.Visible = False
        cmuBandLock.Checked = False
        If Not mSelectedBand Is Nothing Then
            cmuBandRestricted.Visible = mSelectedBand.UserRestricted
            cmuBandLock.Checked = mSelectedBand.Frozen
        End If

        With mProject
            cmuBandDisplayNumber.Checked = .mDisplayBandNumbers
            cmuBandDisplayName.Checked = .mDisplayBandNames
            cmuBandDisplayWbsID.Checked = .mDisplayBandWbsID
            cmuBandDisplayHideCompleted.Checked = .mBandHideCompleted
            cmuBandDisplaySummaryBar.Checked = .PropertiesChart.DisplayBandSummaryBars
            cmuBandDisplayLineToParent.Checked = .PropertiesChart.DisplayBandLineToParent
            cmuBandDisplayNameOnRow.Checked = .PropertiesChart.DisplayBandNamesOnRows
            cmuBandDisplayBandRowBackground.Checked = .PropertiesChart.BandLineBackground
        End With
        ShowMaxBandSubLevel(cmuBandDisplayMaxBandSubLevel)
    End Sub

    ''' <summary>
    ''' The band is kept as it is now; Paste copies it with its activities and sub-bands.
    ''' </summary>
    Private Sub cmuBandCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuBandCopy.Click
        If mSelectedBand Is Nothing Then Exit Sub
        mCopiedBand = mSelectedBand
    End Sub

    ''' <summary>
    ''' Deletes the selected band as the Delete key does.
    ''' </summary>
    Private Sub cmuBandDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuBandDelete.Click
        If mSelectedBand Is Nothing Then Exit Sub
        DeleteBand(mSelectedBand)
        ResetSelections()
        UpdateActiveBand(mSelectedBand, True)
        pbxChartRefresh()
    End Sub

    Private Sub cmuBandDisplayMaxBandSubLevel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuBandDisplayMaxBandSubLevel.SelectedIndexChanged
        SetMaxBandSubLevelFromCombo(cmuBandDisplayMaxBandSubLevel)
    End Sub

    ''' <summary>
    ''' The link menu shows the selected link's type and restriction.
    ''' </summary>
    Private Sub cmuLink_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmuLink.Opening
        ofMain.SetActiveProject(mProject)

        cmuLinkRestricted.Visible = False
        cmuLinkHighLightNegFreeSlack.Checked = mProject.mDisplayNegFreeSlackHighLighted
        If mSelectedLink Is Nothing Then Exit Sub
        cmuLinkRestricted.Visible = mSelectedLink.UserRestricted
        ' Each type item carries its eRelationType in its Tag.
        For Each lItem As ToolStripMenuItem In New ToolStripMenuItem() {cmuLinkFS, cmuLinkFF, cmuLinkSS, cmuLinkSF}
            lItem.Checked = (CInt(lItem.Tag) = mSelectedLink.RelationShipType)
        Next
    End Sub

    Private Sub cmuLinkDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuLinkDelete.Click
        DeleteLinks()
    End Sub

#End Region

#Region " Max Band Sub-Level Combos "

    ''' <summary>
    ''' The toolbar items for All and levels 1 to 9, in the order of the context menu combos.
    ''' </summary>
    Private Function MaxBandSubLevelItems() As ToolStripMenuItem()
        Return New ToolStripMenuItem() {tsbBandDisplayMaxBandSubLevelAll, tsbBandDisplayMaxSubLevel1, tsbBandDisplayMaxSubLevel2, tsbBandDisplayMaxSubLevel3, _
                                        tsbBandDisplayMaxSubLevel4, tsbBandDisplayMaxSubLevel5, tsbBandDisplayMaxSubLevel6, tsbBandDisplayMaxSubLevel7, _
                                        tsbBandDisplayMaxSubLevel8, tsbBandDisplayMaxSubLevel9}
    End Function

    ''' <summary>
    ''' A pick in a context menu combo works as the matching item of the toolbar's Max Lvl button.
    ''' </summary>
    Private Sub SetMaxBandSubLevelFromCombo(ByVal pCombo As ToolStripComboBox)
        If mLoadingMaxBandSubLevel Then Exit Sub
        If pCombo.SelectedIndex < 0 Then Exit Sub
        Dim lItems() As ToolStripMenuItem = MaxBandSubLevelItems()
        If pCombo.SelectedIndex >= lItems.Length Then Exit Sub
        lItems(pCombo.SelectedIndex).PerformClick()
    End Sub

    ''' <summary>
    ''' Shows the project's max band sub-level in a context menu combo: levels 1 to 9 by number,
    ''' anything else as All.
    ''' </summary>
    Private Sub ShowMaxBandSubLevel(ByVal pCombo As ToolStripComboBox)
        Dim lLevel As Integer = mProject.mDisplayBandMaxSubLevel
        If lLevel < 1 Or lLevel > 9 Then lLevel = 0
        mLoadingMaxBandSubLevel = True
        If lLevel < pCombo.Items.Count Then pCombo.SelectedIndex = lLevel
        mLoadingMaxBandSubLevel = False
    End Sub

#End Region

#Region " Display Toggles "

    ''' <summary>
    ''' The display, movement and snap items of the Chart menu show the project settings when
    ''' their submenu opens, as the View menu's items do.
    ''' </summary>
    Private Sub mnuChartDisplay_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuChartDisplay.DropDownOpening, mnuChartSnaps.DropDownOpening
        With mProject.PropertiesChart
            mnuChartDisplayNoWorkVerticalHatch.Checked = .NoWorkVertHatch
            mnuChartDisplayDayLines.Checked = .DisplayDayLines
            mnuChartDisplayWeekLines.Checked = .DisplayWeekLines
            mnuChartDisplayMonthLines.Checked = .DisplayMonthLines
            mnuChartDisplayQuarterLines.Checked = .DisplayQuarterLines
            mnuChartDisplayYearLines.Checked = .DisplayYearLines
            mnuChartRowBackgroundStripes.Checked = .ChartRowBackGroundStrips
            mnuChartDisplayBandSummaryTasks.Checked = .DisplayBandSummaryBars
            mnuChartDisplayBandSummaryTaskBackgroundColor.Checked = .BandLineBackground
            mnuAllowStartedTaskMove.Checked = .ChartAllowStartedTasksToBeMoved
            mnuChartDisplayOnTaskMoveMaintainWorkDuration.Checked = .OnTaskMoveKeepDurationHours
            mnuChartSnapsWorkDays.Checked = .ChartSnapsWorkdays
        End With
        mnuChartMaintainIntegrityPredecessors.Checked = mProject.sChartMaintainPredecessorIntegrity
        mnuChartMaintainIntegritySuccessors.Checked = mProject.sChartMaintainSuccessorIntegrity
    End Sub

    ''' <summary>
    ''' The display toggles below serve the toolbar button, the Chart menu item and the context
    ''' menu items of one option. Each flips the project setting and sets every check mark of the
    ''' option, the View menu's included, from it.
    ''' </summary>
    Private Sub tsbNoWorkVertHatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNoWorkVertHatch.Click, mnuChartDisplayNoWorkVerticalHatch.Click
        With mProject.PropertiesChart
            .NoWorkVertHatch = Not .NoWorkVertHatch
            tsbNoWorkVertHatch.Checked = .NoWorkVertHatch
            mnuChartDisplayNoWorkVerticalHatch.Checked = .NoWorkVertHatch
            mnuViewChartCalendarLinesNoWork.Checked = .NoWorkVertHatch
        End With
        pbxChartRefresh()
    End Sub

    Private Sub tsbDrawDayLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDrawDayLines.Click, mnuChartDisplayDayLines.Click
        With mProject.PropertiesChart
            .DisplayDayLines = Not .DisplayDayLines
            tsbDrawDayLines.Checked = .DisplayDayLines
            mnuChartDisplayDayLines.Checked = .DisplayDayLines
            mnuViewChartCalendarLinesDay.Checked = .DisplayDayLines
        End With
        pbxChartRefresh()
    End Sub

    Private Sub tsbDrawWeekLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDrawWeekLines.Click, mnuChartDisplayWeekLines.Click
        With mProject.PropertiesChart
            .DisplayWeekLines = Not .DisplayWeekLines
            tsbDrawWeekLines.Checked = .DisplayWeekLines
            mnuChartDisplayWeekLines.Checked = .DisplayWeekLines
            mnuViewChartCalendarLinesWeek.Checked = .DisplayWeekLines
        End With
        pbxChartRefresh()
    End Sub

    Private Sub tsbDrawMonthLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDrawMonthLines.Click, mnuChartDisplayMonthLines.Click
        With mProject.PropertiesChart
            .DisplayMonthLines = Not .DisplayMonthLines
            tsbDrawMonthLines.Checked = .DisplayMonthLines
            mnuChartDisplayMonthLines.Checked = .DisplayMonthLines
            mnuViewChartCalendarLinesMonth.Checked = .DisplayMonthLines
        End With
        pbxChartRefresh()
    End Sub

    Private Sub tsbDrawQuarterLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDrawQuarterLines.Click, mnuChartDisplayQuarterLines.Click
        With mProject.PropertiesChart
            .DisplayQuarterLines = Not .DisplayQuarterLines
            tsbDrawQuarterLines.Checked = .DisplayQuarterLines
            mnuChartDisplayQuarterLines.Checked = .DisplayQuarterLines
            mnuViewChartCalendarLinesQuarter.Checked = .DisplayQuarterLines
        End With
        pbxChartRefresh()
    End Sub

    Private Sub tsbDrawYearLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDrawYearLines.Click, mnuChartDisplayYearLines.Click
        With mProject.PropertiesChart
            .DisplayYearLines = Not .DisplayYearLines
            tsbDrawYearLines.Checked = .DisplayYearLines
            mnuChartDisplayYearLines.Checked = .DisplayYearLines
            mnuViewChartCalendarLinesYear.Checked = .DisplayYearLines
        End With
        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' The form keeps its own copy of the stripe setting, set after the project's.
    ''' </summary>
    Private Sub tsbChartRowBackgroundStripes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbChartRowBackgroundStripes.Click, mnuChartRowBackgroundStripes.Click, cmuChartDisplayBackgroundStripes.Click
        With mProject.PropertiesChart
            .ChartRowBackGroundStrips = Not .ChartRowBackGroundStrips
            tsbChartRowBackgroundStripes.Checked = .ChartRowBackGroundStrips
            mnuChartRowBackgroundStripes.Checked = .ChartRowBackGroundStrips
            cmuChartDisplayBackgroundStripes.Checked = .ChartRowBackGroundStrips
            mnuViewChartRowBackgroundStripes.Checked = .ChartRowBackGroundStrips
            Me.ChartShowRowBackgroundStripes = .ChartRowBackGroundStrips
        End With
        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' The band summary background highlights the rows that hold band summary bars.
    ''' </summary>
    Private Sub tsbBandSummaryTaskBackground_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBandSummaryTaskBackground.Click, mnuChartDisplayBandSummaryTaskBackgroundColor.Click, _
                cmuChartDisplayBandSummaryBackground.Click, cmuBandDisplayBandRowBackground.Click
        With mProject.PropertiesChart
            .BandLineBackground = Not .BandLineBackground
            tsbBandSummaryTaskBackground.Checked = .BandLineBackground
            mnuChartDisplayBandSummaryTaskBackgroundColor.Checked = .BandLineBackground
            cmuChartDisplayBandSummaryBackground.Checked = .BandLineBackground
            cmuBandDisplayBandRowBackground.Checked = .BandLineBackground
            mnuViewChartRowBandSummaryBackground.Checked = .BandLineBackground
        End With
        pbxChartRefresh()
    End Sub

    Private Sub tsbDisplayTaskProgress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDisplayTaskProgress.Click, cmuTaskDisplayProgress.Click
        With mProject
            .mDisplayTaskProgress = Not .mDisplayTaskProgress
            tsbDisplayTaskProgress.Checked = .mDisplayTaskProgress
            cmuTaskDisplayProgress.Checked = .mDisplayTaskProgress
            mnuViewChartActivityProgress.Checked = .mDisplayTaskProgress
        End With
        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Hidden days move the day columns, so the calendar coordinates are rebuilt before the
    ''' calendar strip and the chart repaint.
    ''' </summary>
    Private Sub tsbNoSaturday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNoSaturday.Click
        With mProjSpan.ChartHiddenDays
            .Saturday = Not .Saturday
            tsbNoSaturday.Checked = .Saturday
            mnuScaleNoSaturday.Checked = .Saturday
            mnuViewChartCalendarSaturdays.Checked = .Saturday
        End With
        RedrawChart()
    End Sub

    Private Sub tsbNoSunday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNoSunday.Click
        With mProjSpan.ChartHiddenDays
            .Sunday = Not .Sunday
            tsbNoSunday.Checked = .Sunday
            mnuScaleNoSunday.Checked = .Sunday
            mnuViewChartCalendarSundays.Checked = .Sunday
        End With
        RedrawChart()
    End Sub

    Private Sub tsbNoHoliday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNoHoliday.Click
        With mProjSpan.ChartHiddenDays
            .Holidays = Not .Holidays
            tsbNoHoliday.Checked = .Holidays
            mnuScaleNoHoliday.Checked = .Holidays
            mnuViewChartCalendarHolidays.Checked = .Holidays
        End With
        RedrawChart()
    End Sub

#End Region

#Region " Time Scale "

    ''' <summary>
    ''' The scale buttons and the Scale menu items fit a day, week, month, quarter or year to the
    ''' chart width.
    ''' </summary>
    Private Sub tsbDayScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDayScale.Click, mnuScaleDay.Click
        CalDayScale()
    End Sub

    Private Sub tsbWeekScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbWeekScale.Click, mnuScaleWeek.Click
        CalWeekScale()
    End Sub

    Private Sub tsbMonthScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbMonthScale.Click, mnuScaleMonth.Click
        CalMonthScale()
    End Sub

    Private Sub tsbQuarterScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbQuarterScale.Click, mnuScaleQuarter.Click
        CalQuarterScale()
    End Sub

    Private Sub tsbYearScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbYearScale.Click, mnuScaleYear.Click
        CalYearScale()
    End Sub

#End Region

#Region " Movement Toggles "

    ''' <summary>
    ''' Allowing started activities to move is the opposite of locking the activities with
    ''' progress, so the context menu items show the reverse check.
    ''' </summary>
    Private Sub tsbAllowStartedTaskMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAllowStartedTaskMove.Click, mnuAllowStartedTaskMove.Click, _
                cmuChartTaskMovementLockTasksWithProgress.Click, cmuTaskMovementLockTasksWithProgress.Click
        With mProject.PropertiesChart
            .ChartAllowStartedTasksToBeMoved = Not .ChartAllowStartedTasksToBeMoved
            tsbAllowStartedTaskMove.Checked = .ChartAllowStartedTasksToBeMoved
            mnuAllowStartedTaskMove.Checked = .ChartAllowStartedTasksToBeMoved
            cmuChartTaskMovementLockTasksWithProgress.Checked = Not .ChartAllowStartedTasksToBeMoved
            cmuTaskMovementLockTasksWithProgress.Checked = Not .ChartAllowStartedTasksToBeMoved
        End With
    End Sub

    Private Sub tsbOnTaskMoveKeepDuration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOnTaskMoveKeepDuration.Click, mnuChartDisplayOnTaskMoveMaintainWorkDuration.Click
        With mProject.PropertiesChart
            .OnTaskMoveKeepDurationHours = Not .OnTaskMoveKeepDurationHours
            tsbOnTaskMoveKeepDuration.Checked = .OnTaskMoveKeepDurationHours
            mnuChartDisplayOnTaskMoveMaintainWorkDuration.Checked = .OnTaskMoveKeepDurationHours
        End With
    End Sub

    Private Sub tsbSnapsWorkdays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSnapsWorkdays.Click, mnuChartSnapsWorkDays.Click
        With mProject.PropertiesChart
            .ChartSnapsWorkdays = Not .ChartSnapsWorkdays
            tsbSnapsWorkdays.Checked = .ChartSnapsWorkdays
            mnuChartSnapsWorkDays.Checked = .ChartSnapsWorkdays
        End With
    End Sub

    ''' <summary>
    ''' With predecessor integrity maintained, moving an activity moves its predecessors along.
    ''' </summary>
    Private Sub tsbMaintainPredIntegrity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbMaintainPredIntegrity.Click, mnuChartMaintainIntegrityPredecessors.Click, _
                cmuChartTaskMovementMaintainPredIntegrity.Click, cmuTaskMovementMaintainPredIntegrity.Click
        With mProject
            .sChartMaintainPredecessorIntegrity = Not .sChartMaintainPredecessorIntegrity
            tsbMaintainPredIntegrity.Checked = .sChartMaintainPredecessorIntegrity
            mnuChartMaintainIntegrityPredecessors.Checked = .sChartMaintainPredecessorIntegrity
            cmuChartTaskMovementMaintainPredIntegrity.Checked = .sChartMaintainPredecessorIntegrity
            cmuTaskMovementMaintainPredIntegrity.Checked = .sChartMaintainPredecessorIntegrity
        End With
    End Sub

    ''' <summary>
    ''' With successor integrity maintained, moving an activity moves its successors along.
    ''' </summary>
    Private Sub tsbMaintainSuccIntegrity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbMaintainSuccIntegrity.Click, mnuChartMaintainIntegritySuccessors.Click, _
                cmuChartTaskMovementMaintainSuccIntegrity.Click, cmuTaskMovementMaintainSuccIntegrity.Click
        With mProject
            .sChartMaintainSuccessorIntegrity = Not .sChartMaintainSuccessorIntegrity
            tsbMaintainSuccIntegrity.Checked = .sChartMaintainSuccessorIntegrity
            mnuChartMaintainIntegritySuccessors.Checked = .sChartMaintainSuccessorIntegrity
            cmuChartTaskMovementMaintainSuccIntegrity.Checked = .sChartMaintainSuccessorIntegrity
            cmuTaskMovementMaintainSuccIntegrity.Checked = .sChartMaintainSuccessorIntegrity
        End With
    End Sub

    ''' <summary>
    ''' Locks the selected activities in place, or unlocks them when the selected one is locked.
    ''' With no activity selected the selected band is locked or unlocked as Lock Band does.
    ''' </summary>
    Private Sub tsbLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLock.Click, cmuTaskMovementLockTask.Click
        Dim lTasks As colTasks = TasksToDrag()
        If lTasks.Count = 0 Then
            If Not mSelectedBand Is Nothing Then cmuBandLock_Click(sender, e)
            Exit Sub
        End If

        For Each lTask As cTask In lTasks.TaskList
            If lTask.UserRestricted Then
                MsgBox("Cannot Edit - User Restricted", MsgBoxStyle.Information)
                Exit Sub
            End If
            If mProject.sProjectRequireCheckoutCheckin And Not lTask.Band.CheckedOut Then
                MsgBox("Cannot Edit - Not Checked Out", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next

        ' The selected activity decides: all are locked, or all unlocked when it is locked.
        Dim lFocusedTask As cTask = mSelectedTask
        If lFocusedTask Is Nothing Then lFocusedTask = lTasks.TaskList(0)
        lTasks.Frozen = Not lFocusedTask.Frozen
        pbxChart.Refresh()
    End Sub

#End Region

#Region " Link Type and New Activity Defaults "

    ''' <summary>
    ''' The link type buttons work as the items of the New Link button with the same type (the
    ''' Tag): they set the type of new links and of the selected links.
    ''' </summary>
    Private Sub tsbLinkType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLinkFF.Click, tsbLinkFS.Click, tsbLinkSF.Click, tsbLinkSS.Click
        Dim lLinkType As Integer = CInt(CType(sender, ToolStripItem).Tag)
        For Each lItem As ToolStripMenuItem In New ToolStripMenuItem() {tsiDefaultLinkFF, tsiDefaultLinkFS, tsiDefaultLinkSF, tsiDefaultLinkSS}
            If CInt(lItem.Tag) = lLinkType Then
                lItem.PerformClick()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The duration picked in the New Activity list becomes the default duration, in the units
    ''' shown beside it.
    ''' </summary>
    Private Sub tsbDefaultTaskDuration_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDefaultTaskDuration.SelectedIndexChanged
        If tsbDefaultTaskDuration.SelectedItem Is Nothing Then Exit Sub
        With mProject.PropertiesChart
            .ChartDefaultTaskDuration = New cDimensionTime(CDbl(tsbDefaultTaskDuration.SelectedItem), .ChartDefaultTaskDurationUnits)
        End With
    End Sub

    ''' <summary>
    ''' Cal and Work set the duration type of new activities. (The split button's
    ''' DropDownItemClicked handler changes the selected activities.)
    ''' </summary>
    Private Sub tsiDefaultTaskDurationTypeCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiDefaultTaskDurationTypeCal.Click
        SetTaskDurationTypePropertyFromCbo("Cal")
    End Sub

    Private Sub tsiDefaultTaskDurationTypeWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiDefaultTaskDurationTypeWork.Click
        SetTaskDurationTypePropertyFromCbo("Work")
    End Sub

    ''' <summary>
    ''' The units items show the default duration in their units; a duration picked afterwards is
    ''' read in them.
    ''' </summary>
    Private Sub tsiDefaultTaskDurationUnitsSeconds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiDefaultTaskDurationUnitsSeconds.Click
        SetChartDefaultTaskDuration(eUnitsTime.Seconds)
    End Sub

    Private Sub tsiDefaultTaskDurationUnitsMinutes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiDefaultTaskDurationUnitsMinutes.Click
        SetChartDefaultTaskDuration(eUnitsTime.Minutes)
    End Sub

    Private Sub tsiDefaultTaskDurationUnitsHours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiDefaultTaskDurationUnitsHours.Click
        SetChartDefaultTaskDuration(eUnitsTime.Hours)
    End Sub

    Private Sub tsiDefaultTaskDurationUnitsDays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiDefaultTaskDurationUnitsDays.Click
        SetChartDefaultTaskDuration(eUnitsTime.Days)
    End Sub

    Private Sub tsiDefaultTaskDurationUnitsWeeks5d_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiDefaultTaskDurationUnitsWeeks5d.Click
        SetChartDefaultTaskDuration(eUnitsTime.Weeks5d)
    End Sub

    Private Sub tsiDefaultTaskDurationUnitsWeeks7d_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiDefaultTaskDurationUnitsWeeks7d.Click
        SetChartDefaultTaskDuration(eUnitsTime.Weeks7d)
    End Sub

    Private Sub tsiDefaultTaskDurationUnitsMonths30d_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiDefaultTaskDurationUnitsMonths30d.Click
        SetChartDefaultTaskDuration(eUnitsTime.Months)
    End Sub

    Private Sub tsiDefaultTaskDurationUnitsYears365d_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiDefaultTaskDurationUnitsYears365d.Click
        SetChartDefaultTaskDuration(eUnitsTime.Years)
    End Sub

#End Region

#Region " Fence "

    ''' <summary>
    ''' Checked, the fence button makes a drag on the chart draw a fence; clicked again it erases
    ''' the fence.
    ''' </summary>
    Private Sub tsbFence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFence.Click
        mFenceBox = Nothing
        If tsbFence.Checked Then
            tsbFence.Checked = False
        Else
            tsbFence.Checked = True
            ResetSelections()
        End If
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' Selects the activities drawn completely inside the fence, the counterpart of Select All
    ''' Outside: both ends of the bar must lie in the fence. The fence is then turned off.
    ''' </summary>
    Private Sub tsiFenceSelectAllInside_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiFenceSelectAllInside.Click
        Dim lBar As Rectangle
        Dim lBarY As Integer

        mSelectedTasks.DeSelect()
        mSelectedTasks.Clear()

        If mFenceBox Is Nothing Then Exit Sub

        For Each lTask As cTask In mTasks.TaskList
            ' The bar as last painted, in the chart units of the fence; activities not on the
            ' chart have no bar.
            lBar = lTask.TaskSelectionRectangle
            If Not lBar.IsEmpty Then
                lBarY = lBar.Top + lBar.Height \ 2
                If mFenceBox.Contains(lBar.Left, lBarY) And mFenceBox.Contains(lBar.Right - 1, lBarY) Then
                    lTask.Selected = True
                    mSelectedTasks.Add(lTask, False)
                End If
            End If
        Next

        tsbFence.Checked = False
        mFenceBox = Nothing

        If mSelectedTasks.Count > 0 Then
            mCopiedTasks = mSelectedTasks.Copy(mProject, mActiveBand, Nothing)
        End If

        pbxChart.Refresh()
    End Sub

#End Region

End Class
