' Adds drawing, hit testing, selection, bulk flag setting and schedule-date recalculation to the
' task collection, each working by walking mTaskList in list order. Draw reads the chart settings
' from the project once and passes them to every task's own Draw. While drawing, it records
' whether anything was drawn, the overall start and finish span, and whether every task is
' completed. The hit-test methods depend on each task's Drawn state and bar geometry from the last
' Draw, so they are only meaningful after a paint. The critical-path methods reset the early and
' late values to sentinels, then run a forward pass, a backward pass and a slack calculation in
' that order.
Partial Public Class colTasks : Implements IComparer(Of String)

    ''' <summary>
    ''' Returns True if at least one task reported itself drawn. When the list is empty the result
    ''' is False, mSpanStart stays Date.MaxValue, mSpanEnd stays Date.MinValue and mComplete stays
    ''' True.
    ''' </summary>
    Public Function Draw(ByRef pG As Graphics, ByVal pProject As cDalreliaProject, ByVal pProjCal As cProjectSpan, _
                         ByVal pXscale As Single, ByVal pYscale As Single, ByVal pXoffset As Single, ByVal pYoffset As Single, _
                         ByVal pBandRowTop As Integer, ByVal pBandRowHeight As Integer, _
                         Optional ByVal pTopOfChart As Single = Nothing, Optional ByVal pBottomOfChart As Single = Nothing) As Boolean

        Try
            ' The span fields start at opposite extremes so that the first real task date always
            ' replaces them in the min and max checks below.
            mDrawn = False
            mSpanStart = Date.MaxValue
            mSpanEnd = Date.MinValue

            ' Chart properties are copied into locals once, so the loop does not read the same
            ' values again for each task.
            Dim lProp As cPropertiesChart = pProject.PropertiesChart
            Dim lNoWorkVertHatch As Boolean = lProp.NoWorkVertHatch
            Dim lDisplayTaskNonWorkedDays As Boolean = lProp.DisplayTaskHiddenWorkDays
            Dim lShadowTextOffsetPixels As Integer = lProp.ShadowTextOffsetPixels
            Dim lTaskHighLightHeightPixels As Integer = lProp.TaskHighLightHeightPixels
            Dim lpTaskHighLightHeightHalfPixels As Integer = lProp.TaskHighLightHeightHalfPixels
            lProp = Nothing

            With pProject
                ' Task pixel sizes depend on the device resolution, so they are rebuilt whenever
                ' this Graphics has a different horizontal DPI from the stored one.
                If pG.DpiX <> sPixelsXPerInch Then .PropertiesCollection.UpdateTaskProperties(pG.DpiX)
                Dim lTaskMilestonesDisplayed As Boolean = .mDisplayTaskMilestones
                Dim lDisplayTaskCodes As Boolean = .mDisplayTaskSearchCodes
                Dim lDisplayResourceNames As Boolean = .mDisplayResourceNames
                Dim lDisplayResourceLocation As eResourceDisplayLocation = .mDisplayResourceLocation
                Dim lDisplayTaskAccounting As Boolean = .mDisplayTaskAccounting
                Dim lDisplayTaskAccountingValue As eTaskDisplayAccountingValue = .mDisplayTaskAccountingValue
                'Draw
                Dim lChartStartXOffset As Single = .mChartStartXOffset
                Dim lChartZoomWidth As Integer = .mChartZoomWidth
                Dim lChartZoomHeight As Integer = .mChartZoomHeight
                Dim lViewPortBounds As Rectangle = .mChartBoundsPixels

                Dim lChartStartXPixels As Integer = .mChartStartDay.XStartPixels
                Dim lChartStartDayID As Integer = .mChartStartDay.Index(lChartStartXOffset)
                Dim lChartEndDay As cCalendarDay = .mChartEndDay
                Dim lHideTasksForClassesNotSelected As Boolean = .mHideTasksForClassesNotSelected
                Dim lDisplayCriticalPath As Boolean = .mDisplayCriticalPath
                Dim lDisplayTrendEnabled As Boolean = .mDisplayTrendEnabled
                Dim lDisplayTasksAtEarlyStart As Boolean = .mDisplayTasksAtEarlyStart
                Dim lDisplayTasksAtLateStart As Boolean = .mDisplayTasksAtLateStart
                Dim lDisplayTasksAtProgress As Boolean = .mDisplayTaskProgress
                Dim lDisplayTasksAtCompleted As Boolean = .mDisplayTaskCompleted
                Dim lDisplayHideBandSearchSelected As Boolean = .mDisplayHideBandSearchSelected
                Dim lDisplayHideBandSearchUnSelected As Boolean = .mDisplayHideBandSearchUnSelected
                Dim lDisplayHideTaskSearchSelected As Boolean = .mDisplayHideTaskSearchSelected
                Dim lDisplayHideTaskSearchNonSelected As Boolean = .mDisplayHideTaskSearchUnSelected
                Dim lDisplayTaskNoPredecessors As Boolean = .mDisplayTaskNoPreds
                Dim lDisplayTaskNoSuccessors As Boolean = .mDisplayTaskNoSuccs
                Dim lDisplayTaskText As Boolean = .mDisplayTaskNames
                Dim lDisplayTaskNumbers As Boolean = .mDisplayTaskNumbers
                Dim lDisplayTaskActivityIDs As Boolean = .mDisplayTaskActivityIDs
                Dim lHighLightTasksWithSelectedBand As Boolean = .mHighlightTasksWithSelectedBand
                Dim lDefaultCalendarZID As Long = .DisplayedCalendarZID
                Dim lDisplayTotalFloat As Boolean = .mDisplayTotalFloat
                Dim lDisplayShadowTasks As Boolean = .mDisplayShadowTasks
                Dim lShadowTaskDisplayLocation As eShadowTaskDisplayLocation = .mDisplayShadowTaskLocation
                Dim lCalendarWasUpdated As Boolean = .mCalendarWasUpdated
                Dim lMaxSubLevel As Integer = .mDisplayBandMaxSubLevel

                ' Assumed True and cleared by the first task that is not completed, so an empty
                ' list counts as complete.
                mComplete = True

                For Each lTask As cTask In mTaskList
                    With lTask
                        Dim lBand As cBand = .Band
                        Dim lTaskDrawn As Boolean

                        Dim lSelectionHeight As Integer = .Properties.TaskSelectionHeightPixels
                        If lSelectionHeight > pBandRowHeight Then lSelectionHeight = pBandRowHeight
                        ' The task line is placed on its chart row's centre before the visibility
                        ' checks, so hidden tasks also get a current Y position.
                        .TaskLineYLoc = .ChartRow.RowCenter


                        ' Tasks in collapsed bands, or in bands at or below the maximum displayed
                        ' sub-level, are not drawn, but they still count toward the span and
                        ' completion values below.
                        If lBand.IsExpanded And lBand.Level < lMaxSubLevel Then

                            ' After a calendar change each visible task is flagged so that its own
                            ' drawing recalculates its span.
                            If lCalendarWasUpdated Then
                                .TaskSpanChange = True
                            End If

                            ' The empty branches act as hide filters: if any enabled filter
                            ' matches the task's or its band's search state, the task is skipped;
                            ' only when none matches does it reach the Draw call.
                            If lDisplayHideTaskSearchSelected And .SearchSelected Then 'only
                            ElseIf lDisplayHideTaskSearchNonSelected And Not .SearchSelected Then ' only
                            ElseIf lDisplayHideBandSearchSelected And lBand.SearchSelected Then 'only
                            ElseIf lDisplayHideBandSearchUnSelected And Not lBand.SearchSelected Then 'only
                            Else
                                ' Every display option gathered above goes to the task in one
                                ' call; the two False values and the trailing 0, False, Nothing,
                                ' Nothing are fixed for all tasks drawn from this collection.
                                lTaskDrawn = .Draw(pG, pProject, pProjCal, pXscale, pYscale, _
                                                pXoffset, pYoffset, lNoWorkVertHatch, lDisplayTaskNonWorkedDays, _
                                                lDisplayTaskCodes, lDisplayResourceNames, lDisplayResourceLocation, lDisplayTaskAccounting, lDisplayTaskAccountingValue, _
                                                lChartStartXOffset, lChartZoomWidth, lChartZoomHeight, lViewPortBounds, _
                                                lChartStartXPixels, lChartStartDayID, lChartEndDay, _
                                            lHideTasksForClassesNotSelected, lDisplayCriticalPath, lDisplayTrendEnabled, lDisplayTasksAtEarlyStart, lDisplayTasksAtLateStart, _
                                            lDisplayTasksAtProgress, lDisplayTasksAtCompleted, lDisplayTaskNoPredecessors, lDisplayTaskNoSuccessors, _
                                            lDisplayTaskText, lDisplayTaskNumbers, lDisplayTaskActivityIDs, lTaskMilestonesDisplayed, _
                                            lHighLightTasksWithSelectedBand, lDefaultCalendarZID, lDisplayTotalFloat, lDisplayShadowTasks, lShadowTaskDisplayLocation, lShadowTextOffsetPixels, lTaskHighLightHeightPixels, lpTaskHighLightHeightHalfPixels, pBandRowHeight, _
                                            False, False, _
                                            pTopOfChart, pBottomOfChart, 0, False, Nothing, Nothing)
                            End If

                        End If 'Band Visibility

                        ' mDrawn is only ever set to True here, so one drawn task is enough for
                        ' the whole collection to report drawn.
                        If lTaskDrawn Then mDrawn = True


                        ' An empty start (Date.MinValue, the Nothing value for Date) is ignored,
                        ' so unscheduled tasks do not pull the span start back; for example,
                        ' starts of day 5, empty and day 2 give day 2.
                        Dim lTaskStart As Date = .Start
                        If lTaskStart < mSpanStart Then
                            If lTaskStart <> Nothing Then mSpanStart = lTaskStart
                        End If
                        ' The finish needs no empty check because Date.MinValue never exceeds the
                        ' running maximum.
                        If .Finish > mSpanEnd Then mSpanEnd = .Finish
                        If Not .Completed Then mComplete = False
                    End With
                Next

            End With

        Catch ex As Exception
            ' Any failure halts the loop and is shown modally; the method still returns whatever
            ' mDrawn reached before the error.
            MsgBox("Error in Activity Draw" & vbCrLf & ex.Message, MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        End Try

        Return mDrawn

    End Function

    ''' <summary>
    ''' Clears Selected on every task, whether drawn or not.
    ''' </summary>
    Public Sub ResetSelected()
        For Each lTask As cTask In mTaskList
            lTask.Selected = False
        Next
    End Sub

    ''' <summary>
    ''' Returns the first drawn task, in list order, whose bar contains the point, and changes no
    ''' selection state; the hidden-class flag is read once from the project.
    ''' </summary>
    Public Function TaskIsSelected(ByVal pPt As Point, ByVal pChartStartXOffset As Integer, ByVal pChartZoomWidth As Integer) As cTask

        Dim lFound As Boolean = False
        Dim lFoundTask As cTask = Nothing

        Dim lHideTasksForClassesNotSelected As Boolean = mProject.mHideTasksForClassesNotSelected
        For Each lTask As cTask In mTaskList
            With lTask
                If .Drawn Then
                    If .ContainsTaskBar(pPt, pChartStartXOffset, pChartZoomWidth, lHideTasksForClassesNotSelected) Then
                        Return lTask
                    End If
                End If
            End With
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Resolves a click on task bars. In single-select mode every drawn task other than the first
    ''' hit is deselected, but the hit itself is returned without being selected here. In
    ''' multi-select mode the scan stops at the first hit and leaves the other tasks alone.
    ''' </summary>
    Public Function SelectedTaskBar(ByVal pPt As Point, ByVal pChartStartXOffset As Integer, ByVal pChartZoomWidth As Integer, Optional ByVal pMultiSelect As Boolean = False) As cTask

        Dim lTaskFound As Boolean = False
        Dim lFoundTask As cTask = Nothing

        Dim lHideTasksForClassesNotSelected As Boolean = mProject.mHideTasksForClassesNotSelected

        For Each lTask As cTask In mTaskList
            With lTask
                If .Drawn Then
                    ' Once a hit is found, the rest of the drawn tasks are only deselected, so
                    ' only the first matching bar is reported even when bars overlap.
                    If lTaskFound Then
                        If pMultiSelect = False Then .Selected = False
                    Else
                        Dim lWasSelected As Boolean = .Selected
                        If .ContainsTaskBar(pPt, pChartStartXOffset, pChartZoomWidth, lHideTasksForClassesNotSelected) Then
                            ' In multi-select mode a click on a bar that is already selected turns
                            ' it off, including its name's highlight, so repeated clicks toggle
                            ' the task.
                            If pMultiSelect Then
                                If lWasSelected Then
                                    .Selected = False
                                    .TaskName.IsSelected = False
                                End If
                                Return lTask 'both will not select otherwise
                            Else
                                lTaskFound = True
                                lFoundTask = lTask
                            End If
                        Else 'TaskBar was clicked off
                            ' A drawn task whose bar was not hit loses its selection in
                            ' single-select mode, so a click on empty space clears every drawn
                            ' task.
                            If pMultiSelect = False Then .Selected = False
                        End If
                    End If 'TaskFound
                End If 'Drawn
            End With
        Next

        Return lFoundTask

    End Function

    ''' <summary>
    ''' Does the same as SelectedTaskBar but tests the task name area, and in multi-select mode it
    ''' returns the hit without toggling its selection.
    ''' </summary>
    Public Function SelectedTaskName(ByVal pPt As Point, Optional ByVal pMultiSelect As Boolean = False) As cTask

        Dim lTaskFound As Boolean = False
        Dim lFoundTask As cTask = Nothing

        For Each lTask As cTask In mTaskList
            With lTask
                If lTask.Drawn Then
                    If lTaskFound Then
                        If pMultiSelect = False Then .Selected = False
                    Else
                        If .ContainsTaskName(pPt) Then
                            If pMultiSelect Then
                                Return lTask 'both will not select otherwise
                            Else
                                lTaskFound = True
                                lFoundTask = lTask
                            End If
                        Else 'TaskBar was clicked off 
                            If pMultiSelect = False Then .Selected = False
                        End If
                    End If 'TaskFound
                End If 'Drawn
            End With
        Next

        Return lFoundTask

    End Function

    ''' <summary>
    ''' Recalculates end days only for tasks whose properties belong to the given class id; other
    ''' tasks are left as they are.
    ''' </summary>
    Public Sub ResetEndDayFromDuration(ByVal pClassGUID As String) 'only required when Accrual Class updated

        Dim lAllClassInstances As Boolean = mProject.mCalendarClassChangeUpdateAllTasksInClass
        For Each lTask As cTask In mTaskList
            With lTask
                If .Properties.globalID = pClassGUID Then
                    ' When the project option is set, the task takes the class calendar before
                    ' recalculation, so the new end day is counted on that calendar.
                    If lAllClassInstances Then .TaskCalendar = .Properties.ClassCalendar
                    .ResetEndDayFromDuration()
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Recalculates the end day from the duration for every task, whatever its class.
    ''' </summary>
    Public Sub ResetEndDayFromDuration() 'only required when Accrual Class updated
        For Each lTask As cTask In mTaskList
            Call lTask.ResetEndDayFromDuration()
        Next

    End Sub

    ''' <summary>
    ''' Write-only setter that sets both the search flag and the selection flag on every task to the
    ''' same value.
    ''' </summary>
    Public WriteOnly Property SetSearchAndSelected() As Boolean
        Set(ByVal value As Boolean)
            For Each lTask As cTask In mTaskList
                lTask.SearchSelected = value
                lTask.Selected = value
            Next

        End Set
    End Property

    ''' <summary>
    ''' Sets only the search flag on every task and leaves Selected untouched.
    ''' </summary>
    Public WriteOnly Property SetSearchSelected() As Boolean
        Set(ByVal value As Boolean)
            For Each lTask As cTask In mTaskList
                lTask.SearchSelected = value
            Next

        End Set
    End Property

    ''' <summary>
    ''' Sets only the selection flag on every task and leaves the search flag untouched.
    ''' </summary>
    Public WriteOnly Property SetSelected() As Boolean
        Set(ByVal value As Boolean)
            For Each lTask As cTask In mTaskList
                lTask.Selected = value
            Next

        End Set
    End Property

    ''' <summary>
    ''' Builds a new collection for the same project that holds the search-selected tasks in their
    ''' current order; an empty result is an empty collection, never Nothing.
    ''' </summary>
    Public Function SearchSelected() As colTasks
        Dim lSearchSelected As New colTasks(mProject)
        For Each lTask As cTask In mTaskList
            If lTask.SearchSelected Then
                lSearchSelected.Add(lTask, False)
            End If
        Next

        Return lSearchSelected

    End Function

    ''' <summary>
    ''' Collects the tasks flagged as trend data into a new collection for the same project, in list
    ''' order.
    ''' </summary>
    Public Function TrendData() As colTasks
        Dim lTasks As New colTasks(mProject)
        For Each lTask As cTask In mTaskList
            If lTask.TrendData Then
                lTasks.Add(lTask, False)
            End If
        Next

        Return lTasks

    End Function

    ''' <summary>
    ''' Combines the name and bar hit tests for one click. The bar result wins whenever there is
    ''' one, and a name-only hit is explicitly selected.
    ''' </summary>
    Public Function Selected(ByVal pPt As System.Drawing.Point, _
                             Optional ByVal pMultiSelect As Boolean = False) As cTask

        ' The name pass runs first and the bar pass second, so in single-select mode the bar pass
        ' can deselect the task the name pass found.
        Dim lTask As cTask = Me.SelectedTaskName(pPt, pMultiSelect)
        With mProject
            ' The offset and zoom are read from the project at click time, so a hit matches the
            ' current scroll and zoom.
            Dim lChartBarTask As cTask = Me.SelectedTaskBar(pPt, mProject.mChartStartXOffset, .mChartZoomWidth, pMultiSelect)
            If lTask IsNot Nothing Then
                If lChartBarTask IsNot Nothing Then
                    ' Both passes hit the same task when the click lands where its name and bar
                    ' overlap; it is returned as found.
                    If lChartBarTask.Equals(lTask) Then 'clicked on bar last/first
                        Return lChartBarTask 'both will not select
                    Else
                        ' Name and bar hits on different tasks: the name task is deselected and
                        ' the bar task is returned.
                        lTask.Selected = False
                        Return lChartBarTask
                    End If
                Else
                    ' Only the name was hit; the bar pass has just deselected this task in
                    ' single-select mode, so it is selected again here.
                    lTask.Selected = True
                    Return lTask
                End If
            Else
                If lChartBarTask IsNot Nothing Then
                    Return lChartBarTask
                Else
                    Return Nothing
                End If
            End If
        End With

    End Function 'Selected

    ''' <summary>
    ''' Copies the given milestone settings onto the milestone properties of each task in the class,
    ''' through that task's own SetPropertiesEqual.
    ''' </summary>
    Public Sub SetMilestonePropertiesForClass(ByVal pClassGUID As String, ByVal pMilestoneProperties As cPropertiesMileStone)
        For Each lTask As cTask In mTaskList
            Dim lFound As Boolean = lTask.Properties.globalID = pClassGUID
            ' A loaded activity that is no milestone has no milestone properties of its own.
            If lFound AndAlso lTask.PropertiesMileStone IsNot Nothing Then
                lTask.PropertiesMileStone.SetPropertiesEqual(pMilestoneProperties)
            End If
        Next

    End Sub

    ''' <summary>
    ''' For each task the end handle is tested before the bar, so a point over both picks the
    ''' handle; a task earlier in the list still wins over a later task's handle.
    ''' </summary>
    Public Function IsOverTask(ByVal pPt As Point) As cTask
        For Each lTask As cTask In mTaskList
            If lTask.OverTaskEndHandle(pPt) Then Return lTask
            If lTask.OverTaskBar(pPt) Then Return lTask
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the first task whose bar is under the point, without the Drawn check used by the
    ''' selection methods.
    ''' </summary>
    Public Function IsOverTaskBar(ByVal pPt As Point) As cTask
        For Each lTask As cTask In mTaskList
            If lTask.OverTaskBar(pPt) Then Return lTask
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the first task whose end handle is under the point, in list order.
    ''' </summary>
    Public Function IsOverEndHandle(ByVal pPt As Point) As cTask
        For Each lTask As cTask In mTaskList
            If lTask.OverTaskEndHandle(pPt) Then Return lTask
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Tests each task with the project's current offset, zoom and hidden-class flag and returns
    ''' the first task that contains the point.
    ''' </summary>
    Public Function Contains(ByVal pPt As Point) As cTask
        With mProject
            Dim lChartStartXOffset As Integer = .mChartStartXOffset
            Dim lChartZoomWidth As Integer = .mChartZoomWidth
            Dim lHideTasksForClassesNotSelected As Boolean = .mHideTasksForClassesNotSelected
            For Each lTask As cTask In mTaskList
                If lTask.Contains(pPt, lChartStartXOffset, lChartZoomWidth, lHideTasksForClassesNotSelected) Then Return lTask
            Next
        End With
        Return Nothing
    End Function


    ''' <summary>
    ''' Asks every task to reset its text position; the collection holds no text state of its own.
    ''' </summary>
    Public Sub TextPositionReset()
        For Each lTask As cTask In mTaskList
            lTask.TextPositionReset()
        Next
    End Sub

    ''' <summary>
    ''' Hit test against each task's stored TaskBar rectangle only, with no Drawn or visibility
    ''' check; the first task in list order wins.
    ''' </summary>
    Public Function Hovered(ByVal pX As Integer, ByVal pY As Integer) As cTask

        Dim pt As New Point(pX, pY)
        Dim lHover As cTask = Nothing

        For Each lTask As cTask In mTaskList
            With lTask
                Dim lTaskBar As Rectangle = .TaskBar
                If lTaskBar.Contains(pt) Then
                    lHover = lTask
                    Exit For
                End If
            End With
        Next

        Return lHover

    End Function

    ''' <summary>
    ''' True when at least one task reports its band as expanded; the scan stops at the first such
    ''' task.
    ''' </summary>
    Public Function IsBandExpanded() As Boolean

        Dim lExpanded As Boolean = False
        For Each lTask As cTask In mTaskList
            If lTask.IsBandExpanded Then
                lExpanded = True
                Exit For
            End If
        Next

        Return lExpanded

    End Function

    ''' <summary>
    ''' True if any task is visible at the current offset and zoom; the loop checks every task even
    ''' after a match, and an empty list gives False.
    ''' </summary>
    Public Function IsVisible() As Boolean

        Dim lIsVisible As Boolean = False
        With mProject
            Dim lChartStartXOffset As Integer = .mChartStartXOffset
            Dim lChartZoomWidth As Integer = .mChartZoomWidth
            Dim lHideTasksForClassesNotSelected As Boolean = .mHideTasksForClassesNotSelected
            For Each lTask As cTask In mTaskList
                If lTask.IsVisible(lChartStartXOffset, lChartZoomWidth, lHideTasksForClassesNotSelected) Then
                    lIsVisible = True
                End If
            Next
        End With

        Return lIsVisible

    End Function

    ''' <summary>
    ''' Moves each open task to its early dates, recording undo entries first. The successor check
    ''' can then push later tasks so that links stay consistent. Completed and frozen tasks are
    ''' never touched.
    ''' </summary>
    Public Sub AcceptEarlyStartAsScheduledStart(Optional ByVal pStartedTasksOnly As Boolean = False, Optional ByVal pEnforceSuccessorIntegrity As Boolean = True)

        ' Sentinel convention: an unassigned start holds Date.MaxValue and an unassigned finish
        ' holds Date.MinValue, the values ClearEarlyStartFinish writes.
        Dim lEarlyStart As Date = Date.MaxValue
        Dim lZeroDate As Date = Date.MinValue
        Dim lItemsUpdated As Boolean = False
        Dim lUndoList As cUndoList = mProject.ProjChart.mUndoList

        With mProject.ProjSpan
            For Each lTask As cTask In mTaskList
                With lTask
                    If Not .Completed And Not .Frozen Then
                        ' And binds tighter than Or, so this reads: every task when
                        ' pStartedTasksOnly is False, otherwise only tasks with an actual start.
                        If Not pStartedTasksOnly Or .ActualStart > Date.MinValue And pStartedTasksOnly Then
                            ' The old start, finish and row are saved before any change, so each
                            ' qualifying task can be undone even when its dates end up unchanged.
                            lUndoList.Add(.ID, .Start, .Finish, .ChartRow.ID)
                            .ImpactedTask = True
                            lItemsUpdated = True
                            Dim lDateStartEval As Date = lEarlyStart
                            ' A task without an actual start moves to its early start if one was
                            ' computed. A started task keeps its duration and is placed so that it
                            ' ends on its early finish.
                            If .ActualStart = Nothing Then
                                If .EarlyStart <> lEarlyStart Then 'Not assigned
                                    lDateStartEval = .EarlyStart
                                End If
                            ElseIf .EarlyFinish <> lZeroDate Then
                                lDateStartEval = .WorkStartDateFromEndDateAndDuration(.EarlyFinish, .Duration)
                            End If

                            ' The start and finish change only when a real start was found; the
                            ' finish moves only if an early finish exists.
                            If lDateStartEval <> lEarlyStart Then
                                .Start = lDateStartEval
                                If .EarlyFinish <> lZeroDate Then
                                    .Finish = .EarlyFinish
                                End If
                            End If
                        End If
                    End If
                End With
            Next
        End With

        ' The circular-check set is cleared first so that entries from an earlier integrity run do
        ' not stop this one.
        If pEnforceSuccessorIntegrity Then
            sLinksIntegrityCircularCheck.Clear()
            ChartMaintainSuccessorIntegrity(mProject, pEnforceSuccessorIntegrity, True, True)
        End If


    End Sub

    ''' <summary>
    ''' Mirrors AcceptEarlyStartAsScheduledStart with late dates. Each qualifying task is placed to
    ''' end on its late finish, and predecessor integrity is then enforced.
    ''' </summary>
    Public Sub AcceptLateStartAsScheduledStart(Optional ByVal pStartedTasksOnly As Boolean = False, Optional ByVal pEnforcePredecessorIntegrity As Boolean = True)

        Dim lEarlyStart As Date = Date.MaxValue
        Dim lZeroDate As Date = Date.MinValue

        Dim lUndoList As cUndoList = mProject.ProjChart.mUndoList
        With mProject.ProjSpan
            For Each lTask As cTask In mTaskList
                With lTask
                    If Not .Completed And Not .Frozen Then
                        ' Same selection rule as the early version, written in the other order:
                        ' all open tasks, or only started ones when pStartedTasksOnly is True.
                        If .ActualStart > Date.MinValue And pStartedTasksOnly Or Not pStartedTasksOnly Then
                            lUndoList.Add(.ID, .Start, .Finish, .ChartRow.ID)
                            .ImpactedTask = True

                            Dim lDateStartEval As Date = lEarlyStart
                            ' The start is derived from the late finish minus the duration on the
                            ' task's working days, unless ActualStart holds the Date.MaxValue
                            ' sentinel.
                            If .ActualStart <> lEarlyStart Then 'Not Assigned
                                If .LateFinish <> lZeroDate Then
                                    lDateStartEval = .WorkStartDateFromEndDateAndDuration(.LateFinish, .Duration)
                                End If
                            End If
                            If lDateStartEval <> lEarlyStart Then .Start = lDateStartEval
                            ' The finish goes to the late finish whenever one exists, even when
                            ' the start was not changed above.
                            If .LateFinish <> lZeroDate Then 'Not Assigned
                                .Finish = .LateFinish
                            End If
                        End If
                    End If
                End With
            Next
        End With

        ' The circular-check set is cleared so that the predecessor check starts without visited
        ' entries from an earlier run.
        If pEnforcePredecessorIntegrity Then
            sLinksIntegrityCircularCheck.Clear()
            ChartMaintainPredecessorIntegrity(mProject, pEnforcePredecessorIntegrity, True, False)
        End If

    End Sub


    ''' <summary>
    ''' Returns every task's enforced early dates to the unassigned sentinels and clears the
    ''' enforced flag before a new integrity pass.
    ''' </summary>
    Public Sub ClearEnforcedEarlyStartFinish()
        Dim lEarlyStart As Date = Date.MaxValue
        Dim lZeroDate As Date = Date.MinValue
        For Each lTask As cTask In mTaskList
            With lTask
                .EnforcedEarlyStart = lEarlyStart
                .EnforcedEarlyFinish = lZeroDate
                .EnforcedIntegrityFlag = False
            End With
        Next

    End Sub

    ''' <summary>
    ''' Resets all critical-path results before a new calculation. Start dates go to Date.MaxValue
    ''' and finish dates to Date.MinValue, so any computed date replaces them in min and max
    ''' comparisons.
    ''' </summary>
    Public Sub ClearEarlyStartFinish()
        Dim lEarlyStart As Date = Date.MaxValue
        Dim lZeroDate As Date = Date.MinValue
        For Each lTask As cTask In mTaskList
            With lTask
                .Critical = False
                .EarlyStart = lEarlyStart
                .EarlyFinish = lZeroDate
                .CriticalEarlyStart = lEarlyStart
                .CriticalEarlyFinish = lZeroDate
                ' Floats start at Single.MaxValue so that the first computed float is always
                ' smaller and replaces the sentinel in later minimum checks.
                .CriticalFloat = Single.MaxValue
                .CriticalPathTotalFloat = Single.MaxValue
                .CriticalPathCumlativeFloat = Single.MaxValue
                .Successors.CriticalPathMinCumlativeFloat = Single.MaxValue
                .Predecessors.CriticalPathMinCumlativeFloat = Single.MaxValue
            End With
        Next
    End Sub

    ''' <summary>
    ''' Runs the critical-path calculation between the project's critical start and end days. It
    ''' stops with a message when either day is missing or they are out of order. The backward pass
    ''' and the slack steps only run when the forward pass found no circular link.
    ''' </summary>
    Public Sub CalculateCriticalPath()

        '• Initialize all nodes.
        '• Set all 'ES' and 'EF' values to zero.
        '• From the begin node, make a forward path through the network, 
        'determining the earliest start and earliest finish dates at each node.
        '• Set all 'LF' and 'LS' values to infinite.
        '• From the end node, make a backward path through the network, 
        'determining the latest start and latest finish dates at each node.
        bCircularLoopError = False

        ' A start on a non-work day is moved forward to the next work day so that the forward pass
        ' begins on a working day.
        CriticalPathStartDay = mProject.CriticalStartDay 'the earliest start
        If CriticalPathStartDay Is Nothing Then
            MsgBox("Invalid Project Start/Update Date", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        ElseIf Not CriticalPathStartDay.Workday(0) Then
            CriticalPathStartDay = mProject.ProjSpan.NextWorkDayFromDay(0, CriticalPathStartDay)
        End If

        ' The work-day shift can return Nothing, so the start is checked again after the move.
        If CriticalPathStartDay Is Nothing Then
            MsgBox("Invalid Start Date for Critical Path Calculation" & vbCrLf & _
                    "Create a Marker Line and Set it to a Project UpdateLine for start of Critical Path Analysis", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' An end on a non-work day is moved back to the previous work day, the mirror of the start
        ' handling.
        CriticalPathEndDay = mProject.CriticalEndDay 'the latest finish
        If CriticalPathEndDay Is Nothing Then
            MsgBox("Invalid Project End Date", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        ElseIf Not CriticalPathEndDay.Workday(0) Then
            CriticalPathEndDay = mProject.ProjSpan.PrevWorkDayFromDay(0, CriticalPathEndDay)
        End If

        If CriticalPathEndDay Is Nothing Then
            MsgBox("Invalid End Date for Critical Path Calculation" & vbCrLf & _
                    "Create a Marker Line and Set it to a Project End DayLine for end of Critical Path Analysis", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        'CHECK THE STARTDAY AND ENDDAY for LEADING AND TRAILING NONWORK DAYS
        '(or at least properly set them  for the schedule - PREDECESSORS - EnforcedEarlyStart and EnforcedEarlyFinish
        '(or at least properly set them  for the schedule - SUCCESSORS - EnforcedLateStart and EnforcedLateFinish


        CriticalPathLogFileName = mProject.Name & "_CriticalPathLog.txt"
        If DebugCriticalPath Then
            CreateCriticalPathLogFile(CriticalPathLogFileName)
        End If

        ' The end must fall strictly after the start; equal days also abort, so at least two
        ' distinct work days are needed.
        If CriticalPathEndDay <= CriticalPathStartDay Then
            MsgBox("Invalid Critical Path Start and End Dates" & _
                   vbCrLf & "Set Marker Lines as Project Start/End & Project Update Line", _
                   MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            If DebugCriticalPath Then CriticalPathLogMessage(CriticalPathLogFileName, "Invalid Project Start and End Dates")
            Exit Sub
        End If

        ' The forward pass is seeded with the adjusted start day's date and can set
        ' bCircularLoopError, which decides whether the backward steps run.
        EsEfFwdPass2(CriticalPathStartDay.DayDate)

        ' The backward pass needs the early dates from the forward pass, and total slack needs
        ' both, so the order of these three calls cannot change.
        If Not bCircularLoopError Then
            ' LS = LF - Task.Duration, LF = Min(Predecessors.LateStart) 

            LsLfBkwdPass2()

            'compute total slack = LS - ES
            '• From the begin node, make a forward path through the network,
            'determining the slack (EF - LF) in each activity (arc). This is the total float (slack) 
            SetTotalSlack()

            'determining the activities that have the same earliest and latest start and also finish dates (totally critical activities), and 
            'determining the path(s) through the network with the most slack. A path with the most slack can be said to be critical.'
            Dim lCritTasks As colTasks = GetCriticalTasks()


        Else
            MsgBox("Critical Path Calculation aborted due to circular paths", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)

        End If


    End Sub

    ''' <summary>
    ''' Marks as critical each task whose total float is at or below the threshold; tasks already
    ''' critical stay so, and this method never clears the flag.
    ''' </summary>
    Private Sub SetTaskCriticalForTotalFloatValue(ByVal pCriticalTotalFloat As Single)
        For Each lTask As cTask In mTaskList
            With lTask
                If Not .Critical And .TotalFloat <= pCriticalTotalFloat Then
                    .Critical = True
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Returns a float value derived from the critical tasks and their successors, with
    ''' Single.MinValue when pCritTasks is empty.
    ''' </summary>
    Private Function CheckForCriticalPathThruHigherTotalFloat(ByVal pCritTasks As colTasks) As Single
        Dim lMinCritTotalFloat As Single = Single.MaxValue
        Dim lMaxCritTotalFloat As Single = Single.MinValue
        ' The running minimum and maximum of the critical tasks' TotalSlack are tracked as the
        ' list is walked.
        For Each lCritTask As cTask In pCritTasks.TaskList
            With lCritTask
                If .TotalSlack < lMinCritTotalFloat Then lMinCritTotalFloat = .TotalSlack
                If .TotalSlack > lMaxCritTotalFloat Then lMaxCritTotalFloat = .TotalSlack
                ' For each critical task with successors, the successor with the smallest
                ' TotalSlack is found; ties keep the first one in the list.
                With lCritTask.Successors
                    If .Count > 0 Then
                        Dim lMaxCrit As cTask = Nothing
                        Dim lMaxCritTF As Single = Single.MaxValue
                        For Each lTask As cTask In lCritTask.Successors.TaskList

                            If lTask.ID = 27 Then
                                Debug.Print(" Crit 27")

                            End If

                            If lTask.TotalSlack < lMaxCritTF Then
                                lMaxCritTF = lTask.TotalSlack
                                lMaxCrit = lTask
                            End If
                        Next
                        ' The running value is then replaced by that smallest successor slack. For
                        ' example, critical slacks of 0 and 2 with a last successor slack of 1 end
                        ' at 1. When no critical task has successors the result is the largest
                        ' critical slack.
                        If lMaxCrit IsNot Nothing Then lMaxCritTotalFloat = lMaxCritTF
                    End If
                End With

            End With
        Next
        Return lMaxCritTotalFloat
    End Function

End Class
