' Handles the chart form's View menu display toggles, some toolbar and context-menu commands, the
' near-critical slack controls, and timed autosave. Each display toggle flips its own menu item
' and writes the new value into the project's chart settings or display fields. It copies that
' value to a companion menu item, and to the matching toolbar button when that toolbar is visible,
' then repaints the chart. The near-critical text box runs through GotFocus, Validating and then
' Validated, and mEditingDisplayNearCritical marks an edit in progress. Autosave ticks build a
' path with AutoSaveFileName and save the project, while two flash timers alternate the save
' button image until ResetAutoSaveTimers puts back the idle state.
Imports Dalrelia.DalreliaGeneral

Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

#Region " Glossary "

    'T     -   Task
    'TL    -   TreeList
    'DT    -  DataTable (old ADONET datatable)
    'DV    -   DataView
    'DR    -   DataRow
    'DGV   -   DataGridView
    'BLC   -   BindingListCollectionView
    'BLC   -   bindinglistcollectionview
    'RSC   -   sortable bindingsource
    'LBX   -   ListBox
    'CLBX   -   ChecklistBox
    'PG    -   PropertyGrid
    'TSB   -   toolstripbutton
    'TSDD  -   toolstripdropdownbutton
    'TSI   -   toolstripitem
    'TSMI  -   toolstripmenuitem
    'TSTB  -   toolstriptextbox
    'TSL   -   toolstriplabel


#End Region 'NOTE Glossary 

#Region " Windows Form Designer generated code "



    ''' <summary>
    ''' Hiding Sundays changes which days take columns on the scale, so UpdateCalendarCoordinates
    ''' recomputes the coordinates for the displayed calendar before both the calendar header and
    ''' the chart repaint.
    ''' </summary>
    Private Sub mnuViewChartCalendarSundays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartCalendarSundays.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProjSpan.ChartHiddenDays.Sunday = False
            mnuItem.Checked = False
            Me.mnuScaleNoSunday.Checked = False
        Else
            Me.mProjSpan.ChartHiddenDays.Sunday = True
            mnuItem.Checked = True
            Me.mnuScaleNoSunday.Checked = True
        End If
        ' The toolbar button is only synced while tsChartView is visible, so a hidden toolbar's
        ' button keeps its previous check state.
        If Me.tsChartView.Visible Then Me.tsbNoSunday.Checked = mnuItem.Checked
        Me.mProjSpan.UpdateCalendarCoordinates(Me.mProject, Me.mProject.mDisplayedCalendarZID)
        pbxCalendar.Refresh()
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' Holidays follow the same path as Sundays: the hidden-day flag changes the day layout, so
    ''' coordinates are recomputed and both picture boxes repaint.
    ''' </summary>
    Private Sub mnuViewChartCalendarHolidays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartCalendarHolidays.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProjSpan.ChartHiddenDays.Holidays = False
            mnuItem.Checked = False
            Me.mnuScaleNoHoliday.Checked = False
        Else
            Me.mProjSpan.ChartHiddenDays.Holidays = True
            mnuItem.Checked = True
            Me.mnuScaleNoHoliday.Checked = True
        End If
        If Me.tsChartView.Visible Then Me.tsbNoHoliday.Checked = mnuItem.Checked
        Me.mProjSpan.UpdateCalendarCoordinates(Me.mProject, Me.mProject.mDisplayedCalendarZID)
        pbxCalendar.Refresh()
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' Non-work hatching and the calendar line toggles that follow only change what is drawn, not
    ''' the day layout, so they skip UpdateCalendarCoordinates and call pbxChartRefresh alone.
    ''' </summary>
    Private Sub mnuViewChartCalendarLinesNoWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartCalendarLinesNoWork.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.PropertiesChart.NoWorkVertHatch = False
            mnuItem.Checked = False
            Me.mnuChartDisplayNoWorkVerticalHatch.Checked = False
        Else
            Me.mProject.PropertiesChart.NoWorkVertHatch = True
            mnuItem.Checked = True
            Me.mnuChartDisplayNoWorkVerticalHatch.Checked = True
        End If
        If Me.tsChartView.Visible Then Me.tsbNoWorkVertHatch.Checked = mnuItem.Checked
        Me.pbxChartRefresh()
    End Sub

    Private Sub mnuViewChartCalendarLinesDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartCalendarLinesDay.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.PropertiesChart.DisplayDayLines = False
            mnuItem.Checked = False
            Me.mnuChartDisplayDayLines.Checked = False
        Else
            Me.mProject.PropertiesChart.DisplayDayLines = True
            mnuItem.Checked = True
            Me.mnuChartDisplayDayLines.Checked = True
        End If
        If Me.tsChartView.Visible Then Me.tsbDrawDayLines.Checked = mnuItem.Checked
        Me.pbxChartRefresh()
    End Sub

    Private Sub mnuViewChartCalendarLinesWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartCalendarLinesWeek.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.PropertiesChart.DisplayWeekLines = False
            mnuItem.Checked = False
            Me.mnuChartDisplayWeekLines.Checked = False
        Else
            Me.mProject.PropertiesChart.DisplayWeekLines = True
            mnuItem.Checked = True
            Me.mnuChartDisplayWeekLines.Checked = True
        End If
        If Me.tsChartView.Visible Then Me.tsbDrawWeekLines.Checked = mnuItem.Checked
        Me.pbxChartRefresh()
    End Sub

    Private Sub mnuViewChartCalendarLinesMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartCalendarLinesMonth.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.PropertiesChart.DisplayMonthLines = False
            mnuItem.Checked = False
            Me.mnuChartDisplayMonthLines.Checked = False
        Else
            Me.mProject.PropertiesChart.DisplayMonthLines = True
            mnuItem.Checked = True
            Me.mnuChartDisplayMonthLines.Checked = True
        End If
        If Me.tsChartView.Visible Then Me.tsbDrawMonthLines.Checked = mnuItem.Checked
        Me.pbxChartRefresh()
    End Sub

    Private Sub mnuViewChartCalendarLinesQuarter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartCalendarLinesQuarter.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.PropertiesChart.DisplayQuarterLines = False
            mnuItem.Checked = False
            Me.mnuChartDisplayQuarterLines.Checked = False
        Else
            Me.mProject.PropertiesChart.DisplayQuarterLines = True
            mnuItem.Checked = True
            Me.mnuChartDisplayQuarterLines.Checked = True
        End If
        If Me.tsChartView.Visible Then Me.tsbDrawQuarterLines.Checked = mnuItem.Checked
        Me.pbxChartRefresh()
    End Sub

    Private Sub mnuViewChartCalendarLinesYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartCalendarLinesYear.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.PropertiesChart.DisplayYearLines = False
            mnuItem.Checked = False
            Me.mnuChartDisplayYearLines.Checked = False
        Else
            Me.mProject.PropertiesChart.DisplayYearLines = True
            mnuItem.Checked = True
            Me.mnuChartDisplayYearLines.Checked = True
        End If
        If Me.tsChartView.Visible Then Me.tsbDrawYearLines.Checked = mnuItem.Checked
        Me.pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Unlike the other toggles, this one also copies the stored setting into the form's
    ''' ChartShowRowBackgroundStripes property after the toolbar sync. The value is read back from
    ''' the project, so the form and the project hold the same value.
    ''' </summary>
    Private Sub mnuViewChartRowBackgroundStripes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartRowBackgroundStripes.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.PropertiesChart.ChartRowBackGroundStrips = False
            Me.mnuChartRowBackgroundStripes.Checked = False
            mnuItem.Checked = False
        Else
            Me.mProject.PropertiesChart.ChartRowBackGroundStrips = True
            Me.mnuChartRowBackgroundStripes.Checked = True
            mnuItem.Checked = True
        End If
        If Me.tsChartRows.Visible Then Me.tsbChartRowBackgroundStripes.Checked = mnuItem.Checked
        Me.ChartShowRowBackgroundStripes = mProject.PropertiesChart.ChartRowBackGroundStrips

        pbxChartRefresh()

    End Sub

    ''' <summary>
    ''' Band summary background is stored in PropertiesChart and mirrored onto
    ''' mnuChartDisplayBandSummaryTaskBackgroundColor and onto the row toolbar.
    ''' </summary>
    Private Sub mnuViewChartRowBandSummaryBackground_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartRowBandSummaryBackground.Click
        'View Menu Item 
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            mProject.PropertiesChart.BandLineBackground = False
            Me.mnuChartDisplayBandSummaryTaskBackgroundColor.Checked = False
            mnuItem.Checked = False
        Else
            mProject.PropertiesChart.BandLineBackground = True
            Me.mnuChartDisplayBandSummaryTaskBackgroundColor.Checked = True
            mnuItem.Checked = True
        End If
        If Me.tsChartRows.Visible Then Me.tsbBandSummaryTaskBackground.Checked = mnuItem.Checked
        Me.pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Row numbers and band names have no companion menu item, so only the row toolbar button is
    ''' kept in step.
    ''' </summary>
    Private Sub mnuViewChartRowNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartRowNumbers.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.PropertiesChart.ChartRowNumbers = False
            mnuItem.Checked = False
        Else
            Me.mProject.PropertiesChart.ChartRowNumbers = True
            mnuItem.Checked = True
        End If
        If Me.tsChartRows.Visible Then Me.tsbDisplayBandRowNumbers.Checked = mnuItem.Checked

        pbxChartRefresh()
    End Sub

    Private Sub mnuViewChartRowBandNames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartRowBandNames.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.PropertiesChart.DisplayBandNamesOnRows = False
            mnuItem.Checked = False
        Else
            Me.mProject.PropertiesChart.DisplayBandNamesOnRows = True
            mnuItem.Checked = True
        End If
        If Me.tsChartRows.Visible Then Me.tsbDisplayBandNamesOnRows.Checked = mnuItem.Checked


        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Band summary bars sync to the band toolbar (tsBands) and to mnuChartDisplayBandSummaryTasks.
    ''' </summary>
    Private Sub mnuViewChartBandSummaryBars_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartBandSummaryBars.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.PropertiesChart.DisplayBandSummaryBars = False
            Me.mnuChartDisplayBandSummaryTasks.Checked = False
            mnuItem.Checked = False
        Else
            Me.mProject.PropertiesChart.DisplayBandSummaryBars = True
            Me.mnuChartDisplayBandSummaryTasks.Checked = True
            mnuItem.Checked = True
        End If
        If Me.tsBands.Visible Then Me.tsbBandDisplaySummaryBar.Checked = mnuItem.Checked


        pbxChartRefresh()
    End Sub

    Private Sub mnuViewChartBandLineToParent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartBandLineToParent.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.PropertiesChart.DisplayBandLineToParent = False
            Me.mnuViewChartBandLineToParent.Checked = False
            mnuItem.Checked = False
        Else
            Me.mProject.PropertiesChart.DisplayBandLineToParent = True
            Me.mnuViewChartBandLineToParent.Checked = True
            mnuItem.Checked = True
        End If
        If Me.tsBands.Visible Then Me.tsbBandDisplayLineToParent.Checked = mnuItem.Checked


        Me.pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Task name, number, progress, completed and milestone display flags are fields on the project
    ''' object rather than entries in PropertiesChart.
    ''' </summary>
    Private Sub mnuViewChartActivityName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartActivityName.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.mDisplayTaskNames = False
            mnuItem.Checked = False
        Else
            Me.mProject.mDisplayTaskNames = True
            mnuItem.Checked = True
        End If
        If Me.tsTaskView.Visible Then Me.tsbTaskDisplayNames.Checked = mnuItem.Checked

        Me.pbxChartRefresh()
    End Sub

    Private Sub mnuViewChartActivityNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartActivityNumber.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.mDisplayTaskNumbers = False
            mnuItem.Checked = False
        Else
            Me.mProject.mDisplayTaskNumbers = True
            mnuItem.Checked = True
        End If
        If Me.tsTaskView.Visible Then Me.tsbTaskDisplayNumber.Checked = mnuItem.Checked
        Me.pbxChartRefresh()
    End Sub

    Private Sub mnuViewChartActivityProgress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartActivityProgress.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.mDisplayTaskProgress = False
            mnuItem.Checked = False
        Else
            Me.mProject.mDisplayTaskProgress = True
            mnuItem.Checked = True
        End If
        ' Progress is mirrored onto the row toolbar (tsChartRows), not onto the task toolbar used
        ' for names and numbers.
        If Me.tsChartRows.Visible Then Me.tsbDisplayTaskProgress.Checked = mnuItem.Checked


        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Completed and milestone display have no toolbar counterpart, so only the menu item and the
    ''' project flag change before the repaint.
    ''' </summary>
    Private Sub mnuViewChartActivityCompleted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartActivityCompleted.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.mDisplayTaskCompleted = False
            mnuItem.Checked = False
        Else
            Me.mProject.mDisplayTaskCompleted = True
            mnuItem.Checked = True
        End If
        pbxChartRefresh()
    End Sub

    Private Sub mnuViewChartActivityMilestones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartActivityMilestones.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.mDisplayTaskMilestones = False
            mnuItem.Checked = False
        Else
            Me.mProject.mDisplayTaskMilestones = True
            mnuItem.Checked = True
        End If

        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' The three link filters (all, in band, exiting band) are independent PropertiesChart flags,
    ''' each synced to its own button on the link toolbar.
    ''' </summary>
    Private Sub mnuViewChartLinkAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartLinkAll.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.PropertiesChart.ChartShowLinksAll = False
            mnuItem.Checked = False
        Else
            Me.mProject.PropertiesChart.ChartShowLinksAll = True
            mnuItem.Checked = True
        End If
        If Me.tsLinkView.Visible Then Me.tsbDisplayLinksAll.Checked = mnuItem.Checked


        pbxChartRefresh()
    End Sub

    Private Sub mnuViewChartLinkInSelectedBand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartLinkInSelectedBand.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.PropertiesChart.ChartShowLinksInBand = False
            mnuItem.Checked = False
        Else
            Me.mProject.PropertiesChart.ChartShowLinksInBand = True
            mnuItem.Checked = True
        End If
        If Me.tsLinkView.Visible Then Me.tsbDisplayLinksInBand.Checked = mnuItem.Checked


        pbxChartRefresh()

    End Sub

    Private Sub mnuViewChartLinkExitingSelectedBand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartLinkExitingSelectedBand.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mProject.PropertiesChart.ChartShowLinksExitingBand = False
            mnuItem.Checked = False
        Else
            Me.mProject.PropertiesChart.ChartShowLinksExitingBand = True
            mnuItem.Checked = True
        End If
        If Me.tsLinkView.Visible Then Me.tsbDisplayLinksExitingBand.Checked = mnuItem.Checked


        pbxChartRefresh()

    End Sub

    ''' <summary>
    ''' The highlight flag is stored on mLinks rather than in PropertiesChart, but it is synced to
    ''' the link toolbar the same way.
    ''' </summary>
    Private Sub mnuViewChartLinkForSelectedActivity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartLinkForSelectedActivity.Click
        Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnuItem.Checked Then
            Me.mLinks.HighlightSelectedTaskLinks = False
            mnuItem.Checked = False
        Else
            Me.mLinks.HighlightSelectedTaskLinks = True
            mnuItem.Checked = True
        End If
        If Me.tsLinkView.Visible Then Me.tsbHighlightTaskLinks.Checked = mnuItem.Checked

        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Requires a selected marker line. ApplyPropertiesMarkerLine and the repaint run only when the
    ''' dialog returns OK.
    ''' </summary>
    Private Sub cmuMarkerLineProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuMarkerLineProperties.Click
        If Me.mSelectedMarkerLine Is Nothing Then Exit Sub
        'NOTE get the properties of the marker line
        Dim response As DialogResult
        Dim frmMarkerLine As New frmPropertiesMarkerLine(Me.mProject, Me.mSelectedMarkerLine)
        response = frmMarkerLine.ShowDialog()
        If response = Windows.Forms.DialogResult.OK Then
            Me.mSelectedMarkerLine.ApplyPropertiesMarkerLine()
            Me.pbxChart.Refresh()
        End If


    End Sub

    ''' <summary>
    ''' Hides the task hover window when the pointer leaves the calendar strip.
    ''' </summary>
    Private Sub pbxCalendar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxCalendar.MouseLeave
        TaskHoverWindow.Hide()
    End Sub

    ''' <summary>
    ''' The dialog is seeded with the project's current row height in inches, and NewRowHeight is
    ''' passed to ChangeRowHeight only on OK.
    ''' </summary>
    Private Sub KeyInRowHeightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeyInRowHeightToolStripMenuItem.Click
        Dim response As DialogResult
        Dim frmRowHeight As New frmRowHeight(Me.mProject, Me.mProject.mRowHeightInches)
        response = frmRowHeight.ShowDialog()
        If response = Windows.Forms.DialogResult.OK Then
            ChangeRowHeight(frmRowHeight.NewRowHeight)
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as row height: the current day width in inches seeds the dialog, and only an OK
    ''' result passes NewDayWidth to CalendarScaleInchesPerDay.
    ''' </summary>
    Private Sub KeyInDayWidthToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeyInDayWidthToolStripMenuItem.Click
        Dim response As DialogResult
        Dim frmDayWidth As New frmDayWidth(Me.mProject, Me.mProject.mDayWidthInches)
        response = frmDayWidth.ShowDialog()
        If response = Windows.Forms.DialogResult.OK Then
            CalendarScaleInchesPerDay(frmDayWidth.NewDayWidth)
        End If

    End Sub

    ''' <summary>
    ''' Shared by the toolbar button and two context-menu items. The new state comes from
    ''' tsbLockRow.Checked rather than from the sender, so all three sources toggle one value. Both
    ''' move cursors depend on the row and day locks together, so the day lock is read from the
    ''' project and both cursors are rebuilt. Example: with the day lock on, turning the row lock on
    ''' calls TaskMoveCursor(True, True).
    ''' </summary>
    Private Sub tsbLockRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLockRow.Click, cmuChartTaskMovementLockRows.Click, cmuTaskMovementLockRows.Click
        Dim currentDayLock, newRowLock As Boolean
        currentDayLock = Me.mProject.mMoveLockDay
        If Me.tsbLockRow.Checked Then
            Me.tsbLockRow.Checked = False
            newRowLock = False
            Me.mProject.mMoveLockRow = False
        Else
            Me.tsbLockRow.Checked = True
            newRowLock = True
            Me.mProject.mMoveLockRow = True
        End If
        currentTaskMoveCursor = TaskMoveCursor(newRowLock, currentDayLock)
        currentBandMoveCursor = BandMoveCursor(newRowLock, currentDayLock)
    End Sub

    ''' <summary>
    ''' Mirror of the row lock: here the row lock is read from the project and the day lock flips
    ''' from tsbLockDay, then both cursors are rebuilt from the pair.
    ''' </summary>
    Private Sub tsbLockDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLockDay.Click, cmuChartTaskMovementLockDays.Click, cmuTaskMovementLockDays.Click
        Dim newDayLock, currentRowLock As Boolean
        currentRowLock = Me.mProject.mMoveLockRow
        If Me.tsbLockDay.Checked Then
            Me.tsbLockDay.Checked = False
            newDayLock = False
            Me.mProject.mMoveLockDay = False
        Else
            Me.tsbLockDay.Checked = True
            newDayLock = True
            Me.mProject.mMoveLockDay = True
        End If
        currentTaskMoveCursor = TaskMoveCursor(currentRowLock, newDayLock)
        currentBandMoveCursor = BandMoveCursor(currentRowLock, newDayLock)
    End Sub

    ''' <summary>
    ''' The dialog result is ignored. The toolbar's property class list is always reloaded and the
    ''' chart repainted, because the dialog receives the project and its default task properties and
    ''' may change them.
    ''' </summary>
    Private Sub mnuEditPropertyClasses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditPropertyClasses.Click
        Dim properties As cProperties
        properties = Me.mProject.DefaultTaskProperties
        Dim frmTaskClass As New frmTaskClass(Me.mProject, properties)
        frmTaskClass.ShowDialog()
        Me.LoadPropertiesCollectionToTSB(Nothing)
        Me.pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' Marks that the near-critical value is being edited. Validated clears the flag, and
    ''' Validating clears it on rejection.
    ''' </summary>
    Private Sub txtDisplayNearCritical_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDisplayNearCritical.GotFocus
        mEditingDisplayNearCritical = True
    End Sub

    ''' <summary>
    ''' Runs only when Validating did not cancel, because a cancelled Validating stops this event.
    ''' The bFormLoaded check keeps it from acting while the form is still loading.
    ''' </summary>
    Private Sub txtDisplayNearCritical_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDisplayNearCritical.Validated
        If bFormLoaded = False Then Exit Sub

        If TypeOf sender Is ToolStripTextBox Then
            Dim tb As ToolStripTextBox = DirectCast(sender, ToolStripTextBox)
            ' A nonzero value n selects tasks within n days of slack, so "5" calls
            ' GetNearCriticalTasks2(5), while 0 falls back to CalculateCriticalPath. In both cases
            ' critical-path display is forced on, early and late start display are turned off, and
            ' both pass buttons are re-enabled.
            If IsNumeric(tb.Text) Then
                ' CInt rounds halves to even, so "2.5" gives 2 and "3.5" gives 4.
                mDisplayNearCritical = CInt(tb.Text)
                tsbDisplayCriticalTasks.Checked = True
                Me.mProject.mDisplayCriticalPath = True
                Me.mProject.mDisplayTasksAtEarlyStart = False
                Me.mProject.mDisplayTasksAtLateStart = False
                tsbEarlyStartFwdPass.Enabled = True
                tsbLateStartBkwdPass.Enabled = True
                Me.Cursor = Cursors.WaitCursor
                If mDisplayNearCritical <> 0 Then
                    mTasks.GetNearCriticalTasks2(mDisplayNearCritical)
                Else
                    mTasks.CalculateCriticalPath()
                End If
                Me.Cursor = Cursors.Default
                pbxChartRefresh()
            Else
                ' Non-numeric text is replaced by the last accepted value, and nothing is
                ' recalculated.
                tb.Text = mDisplayNearCritical.ToString
            End If
        End If
        mEditingDisplayNearCritical = False
    End Sub

    Private Sub txtDisplayNearCritical_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDisplayNearCritical.Validating
        Dim tb As ToolStripTextBox
        Dim nSlack As Integer = 0
        If bFormLoaded = False Then Exit Sub
        If TypeOf sender Is ToolStripTextBox Then
            tb = DirectCast(sender, ToolStripTextBox)
        Else
            Debug.Print("Invalid sender, Display Near Critical Validating")
            Exit Sub
        End If
        ' The bounds are checked as Double before CInt, so a numeric but out-of-range entry such
        ' as 3000000000 is rejected instead of overflowing. On rejection the event is cancelled,
        ' the last accepted value is restored, the edit flag is cleared and focus moves to the
        ' chart.
        If IsNumeric(tb.Text) AndAlso CDbl(tb.Text) >= Integer.MinValue AndAlso CDbl(tb.Text) <= Integer.MaxValue Then
            nSlack = CInt(tb.Text)
            mEditingDisplayNearCritical = True
        Else
            e.Cancel = True
            Me.txtDisplayNearCritical.Text = mDisplayNearCritical.ToString
            mEditingDisplayNearCritical = False
            Me.pbxChart.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each preset item's Tag holds its day count and must convert with CInt. The count is shown as
    ''' the dropdown button's text and kept in its Tag. The same critical-path flags as the text box
    ''' path are set before GetNearCriticalTasks2 runs under a wait cursor.
    ''' </summary>
    Private Sub tsiDisplayNearCritical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
         tsiDisplayNearCritical01.Click, tsiDisplayNearCritical02.Click, tsiDisplayNearCritical03.Click, tsiDisplayNearCritical04.Click, _
         tsiDisplayNearCritical05.Click, tsiDisplayNearCritical06.Click, tsiDisplayNearCritical07.Click, tsiDisplayNearCritical08.Click, _
         tsiDisplayNearCritical09.Click, tsiDisplayNearCritical10.Click, tsiDisplayNearCritical15.Click, tsiDisplayNearCritical20.Click, tsiDisplayNearCritical30.Click

        Dim tsi As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim nDays As Integer = CInt(tsi.Tag)
        tsbDisplayNearCriticalTasks.Text = CStr(nDays)
        tsbDisplayNearCriticalTasks.Tag = nDays
        Me.tsbDisplayCriticalTasks.Checked = True
        Me.mProject.mDisplayCriticalPath = True
        Me.mProject.mDisplayTasksAtEarlyStart = False
        Me.mProject.mDisplayTasksAtLateStart = False
        Me.Cursor = Cursors.WaitCursor
        mTasks.GetNearCriticalTasks2(CInt(tsi.Tag))
        Me.Cursor = Cursors.Default
        Me.pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' Acts only when mouseAtRow is set. Its ID is converted with CInt before the row is deleted.
    ''' </summary>
    Private Sub cmuChartDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuChartDeleteRow.Click
        If mouseAtRow Is Nothing = False Then
            Me.mChartRows.DeleteRow(CInt(mouseAtRow.ID))
            Me.pbxChart.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Same guard as single-row deletion. The wait cursor covers DeleteRowsBelow, which starts from
    ''' the row's ID.
    ''' </summary>
    Private Sub cmuChartDeleteRowsBelow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuChartDeleteAllEmptyRowsBelow.Click
        If mouseAtRow Is Nothing = False Then
            Me.Cursor = Cursors.WaitCursor
            Me.mChartRows.DeleteRowsBelow(CInt(mouseAtRow.ID))
            Me.Cursor = Cursors.Default
            Me.pbxChart.Refresh()
        End If
    End Sub

    ''' <summary>Save Timer</summary>
    Private Sub tmrAutoSave_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAutoSave.Tick
        ' The timer is disabled first so no further tick arrives while the save runs, and it
        ' restarts at the end only if the autosave setting is still on. A failed save shows the
        ' path and the exception message, and the cycle continues. The save button shows the
        ' flash-on image during the save and the off image afterwards.
        tmrAutoSave.Enabled = False
        ofMain.tsbSave.Image = My.Resources.AutoSaveFlashOn2
        Dim AutoSaveFileName As String = Me.AutoSaveFileName
        Try
            mProject.SaveProject(AutoSaveFileName, True)
        Catch ex As Exception
            MsgBox("Unable to Autosave to file:" & vbCrLf & AutoSaveFileName & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
        ofMain.tsbSave.Image = My.Resources.AutoSaveFlashOff
        If My.Settings.DalreliaProjectAutoSaveEnabled Then Me.tmrAutoSave.Start()
    End Sub

    ''' <summary>
    ''' Builds the autosave path from a directory and a time-based suffix. The directory is the open
    ''' project file's folder. For a project never saved, it is the last-used path setting, falling
    ''' back to the default folder under My Documents.
    ''' </summary>
    Private Function AutoSaveFileName() As String
        'create a unique file name for the current hour increment

        Dim IncrementMinutes As Integer
        Dim AutoSaveDirectory As String
        Dim ProjectFileInfo As System.IO.FileInfo

        Dim AutoSaveFileNameBase As String = Me.mProject.Name & "." & sDalreliaProjectDataFileDefaultExtension
        'the minute increment identifies files in case multiple files for an hour interval are needed
        IncrementMinutes = Now.Minute \ My.Settings.DalreliaProjectAutoSaveIntervalMinutes

        If Me.mProject.mOpenedFileName <> "" Then
            'if there is a currently project file for the project then use its directory
            ProjectFileInfo = New System.IO.FileInfo(Me.mProject.mOpenedFileName)
            If Not ProjectFileInfo Is Nothing Then
                AutoSaveDirectory = ProjectFileInfo.DirectoryName
            Else
                AutoSaveDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
            End If
        Else 'if project has never been saved to a file

            ' If neither the last path nor the default folder exists, the user is told and only
            ' the bare name (project name, a dot and the default extension) is returned, with no
            ' directory.
            If My.Settings.DalreLiaProjectLastFilePath = "" Then
                AutoSaveDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
            Else
                AutoSaveDirectory = My.Settings.DalreLiaProjectLastFilePath
                If Not My.Computer.FileSystem.DirectoryExists(AutoSaveDirectory) Then
                    AutoSaveDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                    If My.Computer.FileSystem.DirectoryExists(AutoSaveDirectory) = False Then
                        MsgBox("Unable to Autosave - Invalid Directory Name:" & vbCrLf & AutoSaveDirectory, MsgBoxStyle.Information)
                        Return AutoSaveFileNameBase
                    End If
                End If
            End If
        End If 'of if project has never been saved to a file


        'IF the last character in the folder name is a "\" then remove it
        If AutoSaveDirectory.Substring(AutoSaveDirectory.Length - 1, 1) = "\" Then
            ' Drops one trailing backslash so the "\" joined below is not doubled; for example
            ' "C:\Work\" becomes "C:\Work".
            AutoSaveDirectory = AutoSaveDirectory.Substring(0, AutoSaveDirectory.Length - 1)
        End If

        ' The suffix decides how often names repeat. Hourly mode keeps only the slot (Name__03),
        ' so with a 15-minute interval four names cycle every hour and overwrite each other. Daily
        ' mode adds the 12-hour clock hour and AM/PM designator (Name__03PM_03), so names repeat
        ' each day. Otherwise year, abbreviated month and day are added, so names do not repeat
        ' across days.
        If My.Settings.DalreliaProjectAutosaveOverwriteHourly Then
            AutoSaveFileName = AutoSaveDirectory & "\" & Me.mProject.Name & Format(Now, "__") & IncrementMinutes.ToString("00") & "." & sDalreliaProjectDataFileDefaultExtension
        ElseIf My.Settings.DalreliaProjectAutosaveOverriteDaily Then
            AutoSaveFileName = AutoSaveDirectory & "\" & Me.mProject.Name & Format(Now, "__hhtt_") & IncrementMinutes.ToString("00") & "." & sDalreliaProjectDataFileDefaultExtension
        Else
            AutoSaveFileName = AutoSaveDirectory & "\" & Me.mProject.Name & Format(Now, "__yyyy-MMM-dd_hhtt_") & IncrementMinutes.ToString("00") & "." & sDalreliaProjectDataFileDefaultExtension
        End If
        Return AutoSaveFileName

    End Function

    ''' <summary>
    ''' One half of the save button flash: it shows the off image and hands over to the off timer.
    ''' It also stops tmrAutoSave, so no autosave fires while flashing; ResetAutoSaveTimers restarts
    ''' it.
    ''' </summary>
    Private Sub tmrAutoSaveOn_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAutoSaveFlashOn.Tick
        'turn autosave off image is off

        Me.tmrAutoSave.Enabled = False
        Me.tmrAutoSaveFlashOn.Stop()
        Me.tmrAutoSaveFlashOff.Start()
        ofMain.tsbSave.Image = My.Resources.AutoSaveFlashOff

    End Sub

    ''' <summary>
    ''' Other half of the flash: it shows the on image and hands back to the on timer, so the two
    ''' timers alternate until both are stopped.
    ''' </summary>
    Private Sub tmrAutoSaveOff_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAutoSaveFlashOff.Tick
        'turn autosave on image is on
        Me.tmrAutoSaveFlashOff.Stop()
        Me.tmrAutoSaveFlashOn.Start()
        ofMain.tsbSave.Image = My.Resources.AutoSaveFlashOn2

    End Sub

    ''' <summary>
    ''' Stops both flash timers and restores the idle save image. The autosave timer starts again
    ''' only if autosave is enabled.
    ''' </summary>
    Public Sub ResetAutoSaveTimers()
        'save just completed and next save should start with save timer on and save image
        ofMain.tsbSave.Image = My.Resources.AutoSaveFlashOff
        Me.tmrAutoSaveFlashOff.Stop()
        Me.tmrAutoSaveFlashOn.Stop()
        'reset autosave flash timers
        If My.Settings.DalreliaProjectAutoSaveEnabled Then Me.tmrAutoSave.Start()
    End Sub

    ''' <summary>
    ''' The class, band and duration type dialogs open only when at least one task is selected. Each
    ''' receives the selected task collection, and the class dialog also receives the project.
    ''' </summary>
    Private Sub mnuChartActivityClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChartActivityClass.Click
        If Me.mSelectedTasks.Count > 0 Then
            Dim ofTasksChangeClass As New frmTasksChangeClass(Me.mProject, mSelectedTasks)
            ofTasksChangeClass.ShowDialog()
        End If
    End Sub

    Private Sub mnuChartActivityBand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChartActivityBand.Click
        If Me.mSelectedTasks.Count > 0 Then
            Dim ofTasksChangeBand As New frmTasksChangeBand(Me.mSelectedTasks)
            ofTasksChangeBand.ShowDialog()
        End If
    End Sub
    Private Sub mnuChartActivityDurationType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChartActivityDurationType.Click
        If Me.mSelectedTasks.Count > 0 Then
            Dim ofTasksChangeDurationType As New frmTasksChangeDurationType(Me.mSelectedTasks)
            ofTasksChangeDurationType.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Any item other than tsiDefaultTaskDurationTypeCal is treated as work span. Nothing changes
    ''' unless tasks are selected and the user answers Yes.
    ''' </summary>
    Private Sub tsbDefaultTaskDurationType_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tsbDefaultTaskDurationType.DropDownItemClicked
        If Me.mSelectedTasks.Count > 0 Then
            Dim response As DialogResult
            Dim strQuestion As String
            Dim newDurationType As eDurationType
            If e.ClickedItem.Name = "tsiDefaultTaskDurationTypeCal" Then
                strQuestion = "Change the Selected Activities to Duration Type: Calendar Span?"
                newDurationType = eDurationType.SpanTime
            Else
                strQuestion = "Change the Selected Activities to Duration Type: Work Span?"
                newDurationType = eDurationType.WorkTime
            End If
            response = MsgBox(strQuestion, MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If response = Windows.Forms.DialogResult.Yes Then
                mSelectedTasks.ChangeDurationType(newDurationType)
                Me.pbxChart.Refresh()
            End If
        End If
    End Sub

    ''' <summary>
    ''' After the repaint, print zones recompute their minimum and maximum rows, and the selected
    ''' zone is redisplayed only if the print zone window is visible.
    ''' </summary>
    Private Sub tsbHideActivities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbHideActivities.Click
        Dim tsb As ToolStripButton = DirectCast(sender, ToolStripButton)
        If tsb.Checked Then
            Me.mProject.mHideActivities = False
            tsb.Checked = False
        Else
            Me.mProject.mHideActivities = True
            tsb.Checked = True
        End If
        pbxChartRefresh()
        If Not (Me.mPrintZones Is Nothing) Then
            Me.mPrintZones.ReSetMinMaxRows()
            If Not (Me.mSelectedPrintZone Is Nothing) Then
                If Me.ofPrintZone.Visible Then
                    Me.ofPrintZone.DisplayPrintZone(Me.mSelectedPrintZone)
                End If
            End If
        End If
    End Sub

#End Region

End Class
