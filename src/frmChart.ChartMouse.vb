Option Strict Off
Option Explicit On

Imports Dalrelia.DalreliaGeneral

Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

#Region " Chart Mouse Variables "

    ''' <summary>
    ''' True once the current drag has put its items on the undo list, so one drag is one undo
    ''' step however many days and rows it passes.
    ''' </summary>
    Private mDragUndoAdded As Boolean
    ''' <summary>
    ''' Tasks moved by the current drag; they get the integrity passes when the button is released.
    ''' </summary>
    Private mDragTasks As colTasks
    ''' <summary>
    ''' Distance in unzoomed pixels from a chart edge at which a drag scrolls the chart.
    ''' </summary>
    Private Const conAutoScrollMarginPixels As Integer = 10

#End Region

#Region " Chart Mouse Location "

    ''' <summary>
    ''' Converts a mouse position on the chart to unzoomed chart units and finds the day and the row
    ''' under it. The day is counted from the chart start day and the row from the first displayed
    ''' row, in the same units the chart is painted in.
    ''' </summary>
    Private Sub SetMouseAt(ByVal pX As Integer, ByVal pY As Integer)
        mouseX = CInt(pX / mZoomScale)
        mouseY = CInt(pY / mZoomScale)
        MouseLocation = New Point(mouseX, mouseY)
        MouseScreenLocation = pbxChart.PointToScreen(New Point(pX, pY))
        If mProjSpan Is Nothing Then
            mouseAtDay = Nothing
        Else
            mouseAtDay = mProjSpan.DayAtXLoc(mouseX)
        End If
        If mChartRows Is Nothing Then
            mouseAtRow = Nothing
        Else
            mouseAtRow = mChartRows.RowAtY(mouseY)
        End If
    End Sub

    ''' <summary>
    ''' Shows the row and day under the mouse, and the day's accounting values when the chart
    ''' draws them.
    ''' </summary>
    Private Sub DisplayMouseAt()
        ssMouseAt.Visible = True
        If mouseAtRow Is Nothing Then
            sslMouseAtRow.Text = ""
        Else
            sslMouseAtRow.Text = mouseAtRow.ID.ToString
        End If
        If mouseAtDay Is Nothing Then
            sslMouseAtDay.Text = ""
            sslMouseAtDayOfWeek.Text = ""
            sslMouseAtWeek.Text = ""
        Else
            sslMouseAtDay.Text = mouseAtDay.DayDate.ToShortDateString
            sslMouseAtDayOfWeek.Text = mouseAtDay.WeekDayName3
            sslMouseAtWeek.Text = mouseAtDay.WeekOfProject.ToString
        End If

        Dim lShowAccounting As Boolean = mProject.mDrawChartAccountingValues And Not mouseAtDay Is Nothing
        sslAccountingSeparator1.Visible = lShowAccounting
        sslAccountingPlannedValue.Visible = lShowAccounting
        sslAccountingPlannedValueNumber.Visible = lShowAccounting
        sslAccountingSeparator2.Visible = lShowAccounting
        sslAccountingEarnedValue.Visible = lShowAccounting
        sslAccountingEarnedValueNumber.Visible = lShowAccounting
        sslAccountingSeparator3.Visible = lShowAccounting
        sslAccountingActualCost.Visible = lShowAccounting
        sslAccountingActualCostNumber.Visible = lShowAccounting
        If lShowAccounting Then
            sslAccountingPlannedValueNumber.Text = Format(mouseAtDay.PlannedValue, "#,##0.00")
            sslAccountingEarnedValueNumber.Text = Format(mouseAtDay.EarnedValue, "#,##0.00")
            sslAccountingActualCostNumber.Text = Format(mouseAtDay.ActualCost, "#,##0.00")
        End If
    End Sub

#End Region

#Region " Chart Mouse Events "

    ''' <summary>
    ''' A press first completes a mode that waits for a click (link partner, new parent band, new
    ''' band of an activity, note attachment, fence, new print zone). Otherwise it selects what is
    ''' under the mouse, in this order: handles of the selected link and activity, notes, hidden
    ''' notes, activities, links, marker lines, images, print zones and bands. The right button
    ''' arms the context menu of what was hit.
    ''' </summary>
    Friend Sub pbxChart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbxChart.MouseDown
        If Not bFormLoaded Then Exit Sub
        If mProject Is Nothing Then Exit Sub

        ' An open in-place editor is closed first; its Validated event writes the text.
        If txtTaskName.Visible Or pnlRichTextBox.Visible Then CheckIfLeavingTexboxEditAndValidate()

        SetMouseAt(e.X, e.Y)
        mouseStartX = mouseX
        mouseStartY = mouseY
        mouseXPrev = mouseX
        mouseStartDay = mouseAtDay
        mouseStartRow = mouseAtRow
        moveX = 0
        moveY = 0
        mDragUndoAdded = False
        mDragTasks = Nothing
        mMultipleSelect = mChartShiftKeyDown

        mouseOverTaskEndHandle = False
        mouseOverTaskBar = False
        mouseOverBandBar = False
        mouseOverLinkPredHandle = False
        mouseOverLinkSuccHandle = False
        mouseOverLinkUserStartX = False
        mouseOverLinkUserEndX = False
        mouseOverLinkUserXMidPt = False
        mouseOverLinkUserYMidPt = False
        mouseOverMarkerLine = False
        mouseOverTextBox = False
        mouseOverImage = False
        mRotatingMilestone = False

        If e.Button = Windows.Forms.MouseButtons.Right Then
            mouseRightClick = True
            mouseXright = mouseX
            mouseYright = mouseY
        Else
            mouseRightClick = False
        End If
        pbxChart.ContextMenuStrip = Nothing

        '--- modes that wait for a click on the chart
        If mSelectingPredecessor Or mSelectingSuccessor Then
            BeginLinkToTaskAt(MouseLocation)
            pbxChart.Refresh()
            Exit Sub
        End If
        If mChangingSubBand Then
            Dim lParentBand As cBand = mBands.Selected(mouseX, mouseY)
            If Not lParentBand Is Nothing Then
                mSelectedBand = lParentBand
                ChangeSubBand()
                pbxChartRefresh()
            End If
            Exit Sub
        End If
        If mChangingTaskBand Then
            Dim lNewBand As cBand = mBands.Selected(mouseX, mouseY)
            ' Picking the band through the active band list asks and changes the activities' band.
            If Not lNewBand Is Nothing Then SetActiveBand(lNewBand, True)
            pbxChartRefresh()
            Exit Sub
        End If
        If mCreatingNoteAttachment Then
            If AttachNoteAt(MouseLocation) Then
                pbxChartRefresh()
                Exit Sub
            End If
        End If
        ' A right click while a fence is drawn opens the fence menu (select inside/outside, zoom).
        If mouseRightClick And Not mFenceBox Is Nothing Then
            pbxChart.ContextMenuStrip = cmuFence
            Exit Sub
        End If
        If tsbFence.Checked And Not mouseRightClick Then
            ResetSelections()
            mFenceBox = New cFenceBox
            mFenceBox.X = mouseX
            mFenceBox.Y = mouseY
            mFenceBox.Width = 0
            mFenceBox.Height = 0
            mFenceBox.StartDay = mouseAtDay
            mFenceBox.StartRow = mouseAtRow
            mChartMouseDown = True
            pbxChart.Refresh()
            Exit Sub
        End If
        If tsbPrintZoneNew.Checked And Not mouseRightClick Then
            If Not mSelectedPrintZone Is Nothing Then
                If mSelectedPrintZone.Creating And Not mouseAtDay Is Nothing And Not mouseAtRow Is Nothing Then
                    CreatePrintZone()
                    mChartMouseDown = True
                    pbxChart.Refresh()
                    Exit Sub
                End If
            End If
        End If

        '--- handles of what is already selected
        If Not mSelectedLink Is Nothing And Not mouseRightClick Then
            With mSelectedLink
                If .OverUserMidPtYHandle(MouseLocation) Then
                    mouseOverLinkUserYMidPt = True
                ElseIf .OverUserXHandle(MouseLocation) Then
                    mouseOverLinkUserXMidPt = True
                ElseIf .OverUserStartXHandle(MouseLocation) Then
                    mouseOverLinkUserStartX = True
                ElseIf .OverUserEndXHandle(MouseLocation) Then
                    mouseOverLinkUserEndX = True
                End If
            End With
            If mouseOverLinkUserYMidPt Or mouseOverLinkUserXMidPt Or mouseOverLinkUserStartX Or mouseOverLinkUserEndX Then
                mChartMouseDown = True
                Exit Sub
            End If
        End If
        If Not mSelectedTask Is Nothing And Not mouseRightClick Then
            If mSelectedTask.TaskEndHandleSelected(MouseLocation) Then
                mouseOverTaskEndHandle = True
                mChartMouseDown = True
                Exit Sub
            ElseIf mSelectedTask.Milestone And mSelectedTask.OverMilestoneRotateHandle(MouseLocation) Then
                mRotatingMilestone = True
                mChartMouseDown = True
                Exit Sub
            End If
        End If
        ' A press on an activity that is already selected keeps the whole selection, so several
        ' activities can be dragged together or given one context command.
        If Not mMultipleSelect Then
            For Each lSelectedTask As cTask In mSelectedTasks.TaskList
                If lSelectedTask.OverTaskBar(MouseLocation) Then
                    mSelectedTask = lSelectedTask
                    mSelectedTaskName = lSelectedTask.TaskName
                    DisplaySelectedTask(lSelectedTask)
                    If mouseRightClick Then
                        pbxChart.ContextMenuStrip = cmuTask
                    Else
                        mouseOverTaskBar = True
                        mChartMouseDown = True
                    End If
                    Exit Sub
                End If
            Next
        End If

        '--- notes
        If CheckForSelectedTextBox(MouseLocation) Then
            ResetSelectedTasks()
            ResetSelectedLinks()
            mSelectedTextBox.IsSelected = True
            mouseOverTextBox = mSelectedTextBox.IsOverHandle(MouseLocation)
            DisplaySelectedTextBox(mSelectedTextBox)
            mChartMouseDown = True
            pbxChart.Refresh()
            Exit Sub
        End If
        If ClickHoveredNote(MouseLocation) Then
            Exit Sub
        End If

        '--- activities
        Dim lTask As cTask = mTasks.Selected(MouseLocation, mMultipleSelect)
        If Not lTask Is Nothing Then
            SelectTask(lTask)
            If Not mouseRightClick Then
                mouseOverTaskBar = lTask.OverTaskBar(MouseLocation)
                mChartMouseDown = True
            Else
                pbxChart.ContextMenuStrip = cmuTask
            End If
            pbxChart.Refresh()
            Exit Sub
        End If

        '--- links
        Dim lLink As cRelationship = mLinks.Selected(MouseLocation, mMultipleSelect)
        If Not lLink Is Nothing Then
            SelectLink(lLink)
            If mouseRightClick Then pbxChart.ContextMenuStrip = cmuLink
            pbxChart.Refresh()
            Exit Sub
        End If

        '--- marker lines
        If CheckForSelectedMarkerLine(MouseLocation) Then
            ResetSelectedTasks()
            ResetSelectedLinks()
            mMarkerLines.ClearSelectedLines()
            mSelectedMarkerLine.Selected = True
            mouseOverMarkerLine = True
            If Not mouseRightClick Then mChartMouseDown = True
            pbxChart.Refresh()
            Exit Sub
        End If

        '--- images
        Dim lImage As cImage = ImageAt(MouseLocation)
        If Not lImage Is Nothing Then
            ResetSelections()
            mSelectedImage = lImage
            mSelectedImage.IsSelected = True
            If mouseRightClick Then
                pbxChart.ContextMenuStrip = cmuImage
            Else
                mouseOverImage = True
                mChartMouseDown = True
            End If
            pbxChart.Refresh()
            Exit Sub
        End If

        '--- print zones
        If Not mPrintZones Is Nothing Then
            If mProject.PropertiesChart.DisplayPrintZones Then
                If PrintZoneIsSelected(MouseLocation) Then
                    If Not mSelectedPrintZone Is Nothing Then
                        mSelectedPrintZone.Selected = True
                        If mouseRightClick Then
                            pbxChart.ContextMenuStrip = cmuPrintZone
                        Else
                            mChartMouseDown = True
                        End If
                    End If
                    Exit Sub
                End If
            End If
        End If

        '--- bands
        Dim lBand As cBand = Nothing
        If Not mBands Is Nothing Then lBand = mBands.Selected(mouseX, mouseY, mMultipleSelect)
        If Not lBand Is Nothing Then
            SelectBand(lBand)
            If mouseRightClick Then
                pbxChart.ContextMenuStrip = cmuBand
            Else
                mouseOverBandBar = lBand.OverBandBar(MouseLocation)
                mChartMouseDown = True
            End If
            pbxChart.Refresh()
            Exit Sub
        End If

        '--- empty chart
        ResetSelections()
        If mouseRightClick Then pbxChart.ContextMenuStrip = cmuChart
        pbxChart.Refresh()

    End Sub

    ''' <summary>
    ''' Without a button the cursor shows what a press would do. With the left button down the
    ''' item picked at the press follows the mouse; at the chart edges the chart scrolls along.
    ''' </summary>
    Private Sub pbxChart_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbxChart.MouseMove
        If Not bFormLoaded Then Exit Sub
        If mProject Is Nothing Then Exit Sub

        SetMouseAt(e.X, e.Y)

        If Not mChartMouseDown Or e.Button <> Windows.Forms.MouseButtons.Left Then
            mouseOverTaskEndHandle = False
            mouseOverTaskBar = False
            mouseOverLinkPredHandle = False
            mouseOverLinkSuccHandle = False
            mouseOverLinkUserStartX = False
            mouseOverLinkUserEndX = False
            mouseOverLinkUserXMidPt = False
            mouseOverLinkUserYMidPt = False
            If mSelectingPredecessor Or mSelectingSuccessor Or mChangingSubBand Or mChangingTaskBand Or mCreatingNoteAttachment Then
                Me.Cursor = Cursors.Cross
            ElseIf Not mSelectedTextBox Is Nothing AndAlso mSelectedTextBox.IsOver(MouseLocation) Then
                Me.Cursor = mSelectedTextBox.OverHandle(MouseLocation)
            ElseIf Not mSelectedPrintZone Is Nothing AndAlso mSelectedPrintZone.Over(mouseX, mouseY) IsNot Cursors.Default Then
                Me.Cursor = mSelectedPrintZone.PrintZoneCursor()
            Else
                MouseOverBandTaskLinkCursor(mProject.sProjectRequireCheckoutCheckin, mProject.mMoveLockRow, mProject.mMoveLockDay)
            End If
            Exit Sub
        End If

        AutoScrollAtChartEdge()

        If Not mFenceBox Is Nothing Then
            mFenceBox.Update(mouseX - mFenceBox.X, mouseY - mFenceBox.Y, mouseAtRow, mouseAtDay)
            pbxChart.Refresh()
        ElseIf tsbPrintZoneNew.Checked And Not mSelectedPrintZone Is Nothing Then
            If Not mouseAtDay Is Nothing And Not mouseAtRow Is Nothing Then
                ' The zone box is rebuilt from its days and rows when it is displayed.
                With mSelectedPrintZone
                    If mouseAtDay >= .StartDay Then .EndDay = mouseAtDay
                    If mouseAtRow.ID >= .StartRow.ID Then .EndRow = mouseAtRow
                End With
                pbxChart.Refresh()
            End If
        ElseIf mouseOverTaskEndHandle Then
            ResizeSelectedTask()
        ElseIf mRotatingMilestone Then
            mSelectedTask.RotateMilestone(mouseX, mouseY)
            pbxChart.Refresh()
        ElseIf mouseOverTaskBar Then
            MoveSelectedTasks()
        ElseIf mouseOverBandBar Then
            MoveSelectedBand()
        ElseIf mouseOverLinkUserXMidPt Or mouseOverLinkUserStartX Or mouseOverLinkUserEndX Or mouseOverLinkUserYMidPt Then
            MoveSelectedLinkHandle()
        ElseIf mouseOverTextBox Then
            If mSelectedTextBox.MoveToMouse(mouseAtDay, mouseAtRow) Then pbxChart.Refresh()
        ElseIf mouseOverImage Then
            If mSelectedImage.MoveToMouse(mouseAtDay, mouseAtRow) Then pbxChart.Refresh()
        ElseIf Not mSelectedPrintZone Is Nothing Then
            mSelectedPrintZone.Move(mouseStartX, mouseStartY, mouseX, mouseY, mouseStartDay, mouseStartRow, mouseAtDay, mouseAtRow)
            ResetMouseStart(mouseX, mouseY)
            pbxChart.Refresh()
        End If
        mouseXPrev = mouseX

    End Sub

    ''' <summary>
    ''' Ends the drag: a fence keeps its box for the fence menu, a new print zone opens its dialog,
    ''' a link drag links the activities, moved activities get the integrity passes, and notes and
    ''' images keep their offsets from the day and row they were dropped on.
    ''' </summary>
    Private Sub pbxChart_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbxChart.MouseUp
        If Not bFormLoaded Then Exit Sub
        If mProject Is Nothing Then Exit Sub

        SetMouseAt(e.X, e.Y)

        If mCreatingLink Then
            EndLinkToTaskAt(MouseLocation)
        End If

        If mChartMouseDown Then
            If Not mFenceBox Is Nothing Then
                mFenceBox.Update(mouseX - mFenceBox.X, mouseY - mFenceBox.Y, mouseAtRow, mouseAtDay)
            ElseIf tsbPrintZoneNew.Checked And Not mSelectedPrintZone Is Nothing Then
                tsbPrintZoneNew.Checked = False
                mSelectedPrintZone.Creating = False
                mSelectedPrintZone.SetSpanDays()
                mSelectedPrintZone.SetSpanRows()
                DisplayPrintZoneDialog()
            ElseIf mDragUndoAdded And Not mDragTasks Is Nothing Then
                EndTaskDrag()
            ElseIf mouseOverTextBox And Not mSelectedTextBox Is Nothing Then
                mSelectedTextBox.MoveCompleteSetOffsetFromDayRow(CInt(mProject.mChartStartXOffset), CInt(mProject.mChartStartYoffset))
            ElseIf mouseOverImage And Not mSelectedImage Is Nothing Then
                mSelectedImage.MoveCompleteSetOffsetFromDayRow(CInt(mProject.mChartStartXOffset), CInt(mProject.mChartStartYoffset))
            ElseIf Not mSelectedPrintZone Is Nothing Then
                mSelectedPrintZone.Moving = False
                PrintZoneUpdateDisplay()
            End If
        End If

        mChartMouseDown = False
        mMovingBand = False
        mRotatingMilestone = False
        mouseOverTaskEndHandle = False
        mouseOverTaskBar = False
        mouseOverBandBar = False
        mouseOverLinkUserStartX = False
        mouseOverLinkUserEndX = False
        mouseOverLinkUserXMidPt = False
        mouseOverLinkUserYMidPt = False
        mouseOverTextBox = False
        mouseOverImage = False
        mouseOverMarkerLine = False
        mMouseAutoScrollingRight = False
        mMouseAutoScrollingLeft = False
        mMouseAutoScrollingUp = False
        mMouseAutoScrollingDown = False
        mDragUndoAdded = False
        mDragTasks = Nothing

        ResetMouseStart(mouseX, mouseY)
        TaskHoverWindow.Hide()

        If Not ofTaskDetails Is Nothing Then
            If ofTaskDetails.Visible And Not mSelectedTask Is Nothing Then ofTaskDetails.DisplayTaskDetail(mSelectedTask)
        End If
        pbxChartRefresh()
    End Sub

#End Region

#Region " Chart Mouse Drag "

    ''' <summary>
    ''' The tasks a drag moves: the selected activities, or the one selected activity.
    ''' </summary>
    Private Function TasksToDrag() As colTasks
        If mSelectedTasks.Count > 0 Then Return mSelectedTasks
        Dim lTasks As New colTasks(mProject)
        If Not mSelectedTask Is Nothing Then lTasks.Add(mSelectedTask, False)
        Return lTasks
    End Function

    ''' <summary>
    ''' An activity can be moved or resized when it is not user restricted, not frozen, its band is
    ''' checked out where the project requires it, and it has not started unless the chart allows
    ''' started activities to move.
    ''' </summary>
    Private Function TaskCanBeMoved(ByVal pTask As cTask) As Boolean
        If pTask.UserRestricted Or pTask.Frozen Then Return False
        If mProject.sProjectRequireCheckoutCheckin And Not pTask.Band.CheckedOut Then Return False
        If pTask.Started And Not mProject.PropertiesChart.ChartAllowStartedTasksToBeMoved Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Moves the dragged activities by the days and rows the mouse crossed since the last step.
    ''' A locked day or row leaves that direction alone. The first step of a drag records the
    ''' activities on the undo list.
    ''' </summary>
    Private Sub MoveSelectedTasks()
        Dim lDeltaDays As Integer = 0
        Dim lDeltaRows As Integer = 0

        If Not mProject.mMoveLockDay Then
            If Not mouseAtDay Is Nothing And Not mouseStartDay Is Nothing Then
                lDeltaDays = TaskMoveDays(mSelectedTask, mouseStartDay, mouseAtDay)
            End If
        End If
        If Not mProject.mMoveLockRow Then
            If Not mouseAtRow Is Nothing And Not mouseStartRow Is Nothing Then
                lDeltaRows = CInt(mouseAtRow.ID - mouseStartRow.ID)
            End If
        End If
        If lDeltaDays = 0 And lDeltaRows = 0 Then Exit Sub

        Dim lTasks As colTasks = TasksToDrag()
        If lTasks.Count = 0 Then Exit Sub
        For Each lTask As cTask In lTasks.TaskList
            If Not TaskCanBeMoved(lTask) Then
                Me.Cursor = Cursors.No
                Exit Sub
            End If
        Next

        If Not mDragUndoAdded Then
            mUndoMoveID += 1
            mUndoList.Add(lTasks, mUndoMoveID)
            mDragUndoAdded = True
        End If
        mDragTasks = lTasks

        moveX = lDeltaDays
        moveY = lDeltaRows
        If lDeltaDays <> 0 Then lTasks.MoveStart(mProjSpan, lDeltaDays, mProject.PropertiesChart.ChartAllowStartedTasksToBeMoved)
        If lDeltaRows <> 0 Then lTasks.MoveToNewRows(lDeltaRows)

        ResetMouseStart(mouseX, mouseY)
        If Not mSelectedTask Is Nothing Then DisplaySelectedTask(mSelectedTask)
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' The days MoveStart takes to bring pTask's start on from pFromDay to pToDay. A calendar-time
    ''' activity on a chart that does not snap to workdays counts calendar days; any other counts
    ''' the work days of its own calendar, while the mouse crosses the days off as well. Without
    ''' an activity the calendar days are given.
    ''' </summary>
    Private Function TaskMoveDays(ByVal pTask As cTask, ByVal pFromDay As cCalendarDay, ByVal pToDay As cCalendarDay) As Integer
        Dim lDays As Integer = pToDay.DayDate.Subtract(pFromDay.DayDate).Days
        If pTask Is Nothing Then Return lDays
        If pTask.DurationType = eDurationType.SpanTime And Not mProject.PropertiesChart.ChartSnapsWorkdays Then Return lDays
        ' The count includes both ends, a day off counting as the next work day.
        If lDays > 0 Then Return mProjSpan.WorkDaysBetweenDays(pTask.TaskCalendarZid, pFromDay, pToDay) - 1
        If lDays < 0 Then Return 1 - mProjSpan.WorkDaysBetweenDays(pTask.TaskCalendarZid, pToDay, pFromDay)
        Return 0
    End Function

    ''' <summary>
    ''' Drags the start or the finish handle of the selected activity to the day under the mouse.
    ''' The start never passes the finish and the finish never passes the start.
    ''' </summary>
    Private Sub ResizeSelectedTask()
        If mSelectedTask Is Nothing Then Exit Sub
        If mouseAtDay Is Nothing Then Exit Sub
        If Not TaskCanBeMoved(mSelectedTask) Then
            Me.Cursor = Cursors.No
            Exit Sub
        End If

        With mSelectedTask
            If .StartHandleSelected Then
                If mouseAtDay.DayDate = .StartDay.DayDate Then Exit Sub
                If mouseAtDay.DayDate > .Finish.Date Then Exit Sub
            Else
                If mouseAtDay.DayDate = .Finish.Date Then Exit Sub
                If mouseAtDay.DayDate < .Start.Date Then Exit Sub
            End If

            If Not mDragUndoAdded Then
                mUndoMoveID += 1
                mUndoList.Add(mSelectedTask, mUndoMoveID)
                mDragUndoAdded = True
                mDragTasks = New colTasks(mProject)
                mDragTasks.Add(mSelectedTask, False)
            End If

            If .StartHandleSelected Then
                .StartDay = mouseAtDay
            Else
                .FinishDay = mouseAtDay
            End If
        End With

        ResetMouseStart(mouseX, mouseY)
        DisplaySelectedTask(mSelectedTask)
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' After a drag the moved activities keep their links: the integrity passes the project has
    ''' switched on run on them, and their bands' spans are reset.
    ''' </summary>
    Private Sub EndTaskDrag()
        sLinksIntegrityCircularCheck.Clear()
        mDragTasks.ChartMaintainSuccessorIntegrity(mProject)
        mDragTasks.ChartMaintainPredecessorIntegrity(mProject)
        For Each lTask As cTask In mDragTasks.TaskList
            If Not lTask.Band Is Nothing Then lTask.Band.ResetSpanFromRootBand()
        Next
        If Not mSelectedTask Is Nothing Then DisplaySelectedTask(mSelectedTask)
    End Sub

    ''' <summary>
    ''' Moves the selected band with its activities and sub-bands by the days and rows the mouse
    ''' crossed since the last step.
    ''' </summary>
    Private Sub MoveSelectedBand()
        Dim lDeltaDays As Integer = 0
        Dim lDeltaRows As Integer = 0

        If mSelectedBand Is Nothing Then Exit Sub
        With mSelectedBand
            If .UserRestricted Or .Frozen Or (mProject.sProjectRequireCheckoutCheckin And Not .CheckedOut) Then
                Me.Cursor = Cursors.No
                Exit Sub
            End If
        End With

        If Not mProject.mMoveLockDay Then
            If Not mouseAtDay Is Nothing And Not mouseStartDay Is Nothing Then
                lDeltaDays = mouseAtDay.DayDate.Subtract(mouseStartDay.DayDate).Days
            End If
        End If
        If Not mProject.mMoveLockRow Then
            If Not mouseAtRow Is Nothing And Not mouseStartRow Is Nothing Then
                lDeltaRows = CInt(mouseAtRow.ID - mouseStartRow.ID)
            End If
        End If
        If lDeltaDays = 0 And lDeltaRows = 0 Then Exit Sub

        If Not mDragUndoAdded Then
            mUndoMoveID += 1
            mUndoList.Add(mSelectedBand, mUndoMoveID)
            mDragUndoAdded = True
        End If
        mMovingBand = True

        If lDeltaDays <> 0 Then
            mSelectedBand.MoveBandToNewStartAndEnd(mProject, mProject, mSelectedBand.ChartRow, mSelectedBand.SpanStart, mSelectedBand.SpanStart.AddDays(lDeltaDays), lDeltaDays)
        End If
        If lDeltaRows <> 0 Then MoveBandRows(mSelectedBand, lDeltaRows)

        ResetMouseStart(mouseX, mouseY)
        DisplaySelectedBand(mSelectedBand)
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' Moves a band, its activities and its sub-bands down (positive) or up by pDeltaRows rows.
    ''' Rows are added at the bottom when needed; the first row is as high as a band goes.
    ''' </summary>
    Private Sub MoveBandRows(ByVal pBand As cBand, ByVal pDeltaRows As Integer)
        If pBand.ChartRow Is Nothing Then Exit Sub
        Dim lNewRowID As Long = pBand.ChartRow.ID + pDeltaRows
        If lNewRowID < 1 Then Exit Sub
        If lNewRowID > mChartRows.Count Then mChartRows.AddRows(CInt(lNewRowID - mChartRows.Count + 5))
        If pBand.MoveToNewRow(mChartRows.Item(lNewRowID)) Then
            pBand.Tasks.MoveToNewRows(pDeltaRows)
            For Each lSubBand As cBand In pBand.SubBands.BandList
                MoveBandRows(lSubBand, pDeltaRows)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Drags one of the user offset handles of the selected link.
    ''' </summary>
    Private Sub MoveSelectedLinkHandle()
        If mSelectedLink Is Nothing Then Exit Sub
        With mSelectedLink
            If .UserRestricted Then Exit Sub
            If mProject.sProjectRequireCheckoutCheckin And (Not .Predecessor.Band.CheckedOut Or Not .Successor.Band.CheckedOut) Then Exit Sub
            If mouseOverLinkUserYMidPt Then
                .MoveUserYMidPt(mouseStartY, mouseY)
            ElseIf mouseOverLinkUserXMidPt Then
                .MoveUserXMidPt(mouseStartX, mouseX)
            ElseIf mouseOverLinkUserStartX Then
                .MoveUserStartXMidPt(mouseStartX, mouseX)
            ElseIf mouseOverLinkUserEndX Then
                .MoveUserEndXMidPt(mouseStartX, mouseX)
            End If
        End With
        mouseStartX = mouseX
        mouseStartY = mouseY
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' While dragging near an edge the chart scrolls one day or one row per mouse move.
    ''' </summary>
    Private Sub AutoScrollAtChartEdge()
        mMouseAutoScrollingRight = (mouseX > mProject.mChartZoomWidth - conAutoScrollMarginPixels)
        mMouseAutoScrollingLeft = (mouseX < conAutoScrollMarginPixels)
        mMouseAutoScrollingDown = (mouseY > mProject.mChartZoomHeight - conAutoScrollMarginPixels)
        mMouseAutoScrollingUp = (mouseY < conAutoScrollMarginPixels)
        If mMouseAutoScrollingRight Then
            MoveCalendar(1, False)
        ElseIf mMouseAutoScrollingLeft Then
            MoveCalendar(-1, False)
        End If
        With vsBarChart
            If mMouseAutoScrollingDown Then
                If .Value < .Maximum Then .Value += 1
            ElseIf mMouseAutoScrollingUp Then
                If .Value > .Minimum Then .Value -= 1
            End If
        End With
    End Sub

#End Region

#Region " Chart Mouse Modes "

    ''' <summary>
    ''' Link mode: a click on another activity links it at once; a press on the waiting activity
    ''' (or on nothing) starts a drag that links to the activity where the button is released.
    ''' </summary>
    Private Sub BeginLinkToTaskAt(ByVal pPt As Point)
        Dim lTask As cTask = mTasks.IsOverTaskBar(pPt)
        If mSelectingPredecessor And mSuccessorLinkTask Is Nothing Then mSuccessorLinkTask = mSelectedTask
        If mSelectingSuccessor And mPredecessorLinkTask Is Nothing Then mPredecessorLinkTask = mSelectedTask
        If Not lTask Is Nothing AndAlso Not lTask.Equals(WaitingLinkTask()) Then
            LinkWaitingTaskTo(lTask)
        Else
            mCreatingLink = True
        End If
    End Sub

    Private Sub EndLinkToTaskAt(ByVal pPt As Point)
        Dim lTask As cTask = mTasks.IsOverTaskBar(pPt)
        If Not lTask Is Nothing AndAlso Not lTask.Equals(WaitingLinkTask()) Then
            LinkWaitingTaskTo(lTask)
        End If
    End Sub

    Private Function WaitingLinkTask() As cTask
        If mSelectingPredecessor Then Return mSuccessorLinkTask
        Return mPredecessorLinkTask
    End Function

    ''' <summary>
    ''' Creates the link with the chart's default link type and lag, then leaves link mode.
    ''' </summary>
    Private Sub LinkWaitingTaskTo(ByVal pTask As cTask)
        Dim lPred As cTask
        Dim lSucc As cTask
        If mSelectingPredecessor Then
            lPred = pTask
            lSucc = mSuccessorLinkTask
        Else
            lPred = mPredecessorLinkTask
            lSucc = pTask
        End If

        If Not lPred Is Nothing And Not lSucc Is Nothing Then
            If lPred.UserRestricted Or lSucc.UserRestricted Then
                MsgBox("Cannot Link Activities - User Restricted", MsgBoxStyle.Information)
            ElseIf mProject.sProjectRequireCheckoutCheckin And (Not lPred.Band.CheckedOut Or Not lSucc.Band.CheckedOut) Then
                MsgBox("Cannot Link Activities - Not Checked Out", MsgBoxStyle.Information)
            Else
                With mProject.PropertiesChart
                    mLinks.CreateRelationshipBetweenTasks(lPred, lSucc, .ChartDefaultLinkType, CSng(.ChartDefaultLinkLag.Minutes))
                End With
                sLinksIntegrityCircularCheck.Clear()
                If mProject.sChartMaintainSuccessorIntegrity Then
                    lPred.ChartMaintainSuccessorIntegrity(mProject, mProject.PropertiesChart.ChartAllowStartedTasksToBeMoved, 0, False)
                End If
            End If
        End If

        mSelectingPredecessor = False
        mSelectingSuccessor = False
        mCreatingLink = False
        mPredecessorLinkTask = Nothing
        mSuccessorLinkTask = Nothing
        ofMain.sslCommand.Text = ""
    End Sub

    ''' <summary>
    ''' Attach mode: the note waiting in mAttachTextBox goes to the activity or band under the
    ''' mouse. Marker lines are handled by CheckForSelectedMarkerLine.
    ''' </summary>
    Private Function AttachNoteAt(ByVal pPt As Point) As Boolean
        If mAttachTextBox Is Nothing Then Return False
        Dim lTask As cTask = mTasks.IsOverTaskBar(pPt)
        If Not lTask Is Nothing Then
            mAttachTextBox.AttachToTask(lTask, True)
        Else
            Dim lBand As cBand = mBands.Selected(pPt.X, pPt.Y, True)
            If lBand Is Nothing Then Return False
            mAttachTextBox.AttachToBand(lBand)
        End If
        mCreatingNoteAttachment = False
        mAttachTextBox = Nothing
        ofMain.sslCommand.Text = ""
        Return True
    End Function

    Private Function ImageAt(ByVal pPt As Point) As cImage
        If mImages Is Nothing Then Return Nothing
        For Each lImage As cImage In mImages.ImageList
            If lImage.Contains(pPt) Then Return lImage
        Next
        Return Nothing
    End Function

#End Region

#Region " Calendar Mouse "

    ''' <summary>
    ''' A click on the calendar strip shows the displayed calendar and the project span in the
    ''' calendar status strip.
    ''' </summary>
    Private Sub pbxCalendar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxCalendar.Click
        If Not bFormLoaded Then Exit Sub
        If mSelectedCalendar Is Nothing Or mProjSpan Is Nothing Then Exit Sub
        With mSelectedCalendar
            ssCalID.Text = .ID.ToString
            ssCalName.Text = .Name
            ssCalWorkDays.Text = .TotalWorkDays.ToString
        End With
        ssCalStart.Text = mProjSpan.SpanStart.ToShortDateString
        ssCalFinish.Text = mProjSpan.SpanEnd.ToShortDateString
        ssCalSpanDays.Text = mProjSpan.TotalSpanDays.ToString
        ssCalendarSelected.Visible = True
    End Sub

    ''' <summary>
    ''' Dragging the calendar strip with the left button scrolls the chart by whole days: moving
    ''' the mouse right shows earlier days.
    ''' </summary>
    Private Sub pbxCalendar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbxCalendar.MouseMove
        If Not bFormLoaded Then Exit Sub
        If Not mCalendarMouseDown Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        If mProject.mDayWidthPixels <= 0 Then Exit Sub

        mouseX = CInt(e.X / mZoomScale)
        Dim lDays As Integer = CInt(Fix((mouseStartX - mouseX) / mProject.mDayWidthPixels))
        If lDays <> 0 Then
            MoveCalendar(lDays)
            mouseStartX = mouseX
        End If
    End Sub

#End Region

End Class
