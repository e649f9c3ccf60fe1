Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D

Partial Public Class cTask

#Region " Draw "

    ''' <summary>
    ''' Draws the task on the chart or the print page and keeps the drawn geometry (bar, selection
    ''' rectangle, end handles, draw X and Y) for the hit tests and the links. Returns False when the
    ''' task is not drawn: no days or row, a hidden class, completed tasks hidden, a milestone while
    ''' milestones are hidden, or a bar wholly off the chart (or off the printed rows).
    ''' The bar runs from the start day to the finish day, or from the early or late dates when the
    ''' chart shows tasks there. pDisplayProperties and pDisplayChartRow draw the task with other
    ''' properties or on another row (a shadow task's row); Nothing means the task's own. The task
    ''' sits on the row center plus pYoffset and pPageOffset. pHideTaskName leaves out the name and
    ''' pHideHandles the end handles of a selected task. pDrawAsShadow draws the task with the
    ''' shadow pen and moves its name by pShadowTextOffsetPixels.
    ''' </summary>
    Public Function Draw(ByRef pG As Graphics, ByVal pProject As cDalreliaProject, ByVal pProjCal As cProjectSpan, _
                         ByVal pXscale As Single, ByVal pYscale As Single, ByVal pXoffset As Single, ByVal pYoffset As Single, _
                         ByVal pNoWorkVertHatch As Boolean, ByVal pDisplayTaskNonWorkedDays As Boolean, _
                         ByVal pDisplayTaskCodes As Boolean, ByVal pDisplayResourceNames As Boolean, _
                         ByVal pDisplayResourceLocation As DalreliaGeneral.eResourceDisplayLocation, _
                         ByVal pDisplayTaskAccounting As Boolean, ByVal pDisplayTaskAccountingValue As DalreliaGeneral.eTaskDisplayAccountingValue, _
                         ByVal pChartStartXOffset As Single, ByVal pChartZoomWidth As Integer, ByVal pChartZoomHeight As Integer, _
                         ByVal pViewPortBounds As Rectangle, _
                         ByVal pChartStartXPixels As Integer, ByVal pChartStartDayID As Integer, ByVal pChartEndDay As cCalendarDay, _
                         ByVal pHideTasksForClassesNotSelected As Boolean, ByVal pDisplayCriticalPath As Boolean, ByVal pDisplayTrendEnabled As Boolean, _
                         ByVal pDisplayTasksAtEarlyStart As Boolean, ByVal pDisplayTasksAtLateStart As Boolean, _
                         ByVal pDisplayTasksAtProgress As Boolean, ByVal pDisplayTasksAtCompleted As Boolean, _
                         ByVal pDisplayTaskNoPredecessors As Boolean, ByVal pDisplayTaskNoSuccessors As Boolean, _
                         ByVal pDisplayTaskText As Boolean, ByVal pDisplayTaskNumbers As Boolean, ByVal pDisplayTaskActivityIDs As Boolean, _
                         ByVal pTaskMilestonesDisplayed As Boolean, ByVal pHighLightTasksWithSelectedBand As Boolean, _
                         ByVal pDefaultCalendarZID As Long, ByVal pDisplayTotalFloat As Boolean, _
                         ByVal pDisplayShadowTasks As Boolean, ByVal pShadowTaskDisplayLocation As DalreliaGeneral.eShadowTaskDisplayLocation, _
                         ByVal pShadowTextOffsetPixels As Integer, ByVal pTaskHighLightHeightPixels As Integer, _
                         ByVal pTaskHighLightHeightHalfPixels As Integer, ByVal pBandRowHeight As Integer, _
                         ByVal pHideTaskName As Boolean, ByVal pHideHandles As Boolean, _
                         ByVal pTopOfChart As Single, ByVal pBottomOfChart As Single, _
                         ByVal pPageOffset As Integer, ByVal pDrawAsShadow As Boolean, _
                         ByVal pDisplayProperties As cProperties, ByVal pDisplayChartRow As cChartRow) As Boolean

        Dim lProps As cProperties = pDisplayProperties
        Dim lRow As cChartRow = pDisplayChartRow
        Dim lXStart As Integer
        Dim lXEnd As Integer
        Dim lYCenter As Integer
        Dim lDrawStart As Boolean
        Dim lDrawEnd As Boolean
        Dim lHeight As Integer
        Dim lLineWidth As Integer
        Dim lRadius As Integer
        Dim lSelectionHeight As Integer
        Dim lPen As Pen
        Dim lBrush As Brush
        Dim lHighlight As Boolean

        ' Clearing these first means that every early Return False below leaves the task marked as
        ' not drawn and not visible, with no rotate handle left over from an earlier paint.
        mDrawn = False
        mIsVisible = False
        mMilestoneRotateHandle = Rectangle.Empty

        If lProps Is Nothing Then lProps = mProperties
        If lRow Is Nothing Then lRow = mChartRow
        ' The properties actually used are kept on the task before the shadow is drawn, so later
        ' code can read what this task was drawn with.
        mDisplayProperties = lProps

        ' The linked shadow (baseline) task is drawn first, on this task's row or on its own.
        If pDisplayShadowTasks And Not pDrawAsShadow And mShadowTask IsNot Nothing Then
            ' By default the shadow shares the displayed row, so it lies on top of this task. With
            ' the ShadowRow location, Nothing is passed, so the shadow's Draw falls back to its
            ' own mChartRow.
            Dim lShadowRow As cChartRow = lRow
            If pShadowTaskDisplayLocation = DalreliaGeneral.eShadowTaskDisplayLocation.ShadowRow Then lShadowRow = Nothing
            ' The shadow is drawn with pHideHandles and pDrawAsShadow both True, so it never shows
            ' end handles. Its own shadow test fails on Not pDrawAsShadow, so the recursion stops
            ' after one level. Passing Nothing for the properties makes it use its own
            ' mProperties.
            mShadowTask.Draw(pG, pProject, pProjCal, pXscale, pYscale, pXoffset, pYoffset, pNoWorkVertHatch, pDisplayTaskNonWorkedDays, _
                             pDisplayTaskCodes, pDisplayResourceNames, pDisplayResourceLocation, pDisplayTaskAccounting, pDisplayTaskAccountingValue, _
                             pChartStartXOffset, pChartZoomWidth, pChartZoomHeight, pViewPortBounds, pChartStartXPixels, pChartStartDayID, pChartEndDay, _
                             pHideTasksForClassesNotSelected, pDisplayCriticalPath, pDisplayTrendEnabled, pDisplayTasksAtEarlyStart, pDisplayTasksAtLateStart, _
                             pDisplayTasksAtProgress, pDisplayTasksAtCompleted, pDisplayTaskNoPredecessors, pDisplayTaskNoSuccessors, _
                             pDisplayTaskText, pDisplayTaskNumbers, pDisplayTaskActivityIDs, pTaskMilestonesDisplayed, _
                             pHighLightTasksWithSelectedBand, pDefaultCalendarZID, pDisplayTotalFloat, pDisplayShadowTasks, pShadowTaskDisplayLocation, _
                             pShadowTextOffsetPixels, pTaskHighLightHeightPixels, pTaskHighLightHeightHalfPixels, pBandRowHeight, _
                             pHideTaskName, True, pTopOfChart, pBottomOfChart, pPageOffset, True, Nothing, lShadowRow)
        End If

        If lProps Is Nothing Or lRow Is Nothing Or mStartDay Is Nothing Or mFinishDay Is Nothing Then Return False

        ' Completed tasks are drawn only while the chart shows completed tasks.
        If Not pDisplayTasksAtCompleted And Completed Then Return False
        ' A milestone is dropped here when milestones are hidden, before any geometry is computed.
        If mMileStone And Not pTaskMilestonesDisplayed Then Return False

        ' The displayed span: actual start and finish, or the early or late dates when asked for.
        mDisplayStartDay = mStartDay
        mDisplayFinishDay = mFinishDay
        ' Early dates win when both the early and the late flag are set, because the late branch
        ' is only an ElseIf.
        If pDisplayTasksAtEarlyStart Then
            ' Date.MinValue and Date.MaxValue count as unset. In that case, or when the calendar
            ' has no day for the date, the actual start or finish day is kept.
            If mEarlyStart > Date.MinValue And mEarlyStart < Date.MaxValue Then
                Dim lDay As cCalendarDay = pProjCal.Day(mEarlyStart)
                If lDay IsNot Nothing Then mDisplayStartDay = lDay
            End If
            If mEarlyFinish > Date.MinValue And mEarlyFinish < Date.MaxValue Then
                Dim lDay As cCalendarDay = pProjCal.Day(mEarlyFinish)
                If lDay IsNot Nothing Then mDisplayFinishDay = lDay
            End If
        ElseIf pDisplayTasksAtLateStart Then
            If mLateStart > Date.MinValue And mLateStart < Date.MaxValue Then
                Dim lDay As cCalendarDay = pProjCal.Day(mLateStart)
                If lDay IsNot Nothing Then mDisplayStartDay = lDay
            End If
            If mLateFinish > Date.MinValue And mLateFinish < Date.MaxValue Then
                Dim lDay As cCalendarDay = pProjCal.Day(mLateFinish)
                If lDay IsNot Nothing Then mDisplayFinishDay = lDay
            End If
        End If
        ' If the chosen finish falls before the chosen start, for example an early finish with no
        ' calendar day paired with a later early start, the span collapses to the start day.
        If mDisplayFinishDay < mDisplayStartDay Then mDisplayFinishDay = mDisplayStartDay

        ' Day pixels are chart coordinates, so the chart's scroll offset is removed before
        ' scaling. For example, XStartPixels 500, offset 200 and scale 1.5 give (500 - 200) * 1.5
        ' = 450.
        lXStart = CInt((mDisplayStartDay.XStartPixels - pChartStartXOffset) * pXscale)
        lXEnd = CInt((mDisplayFinishDay.XEndPixels - pChartStartXOffset) * pXscale)

        ' A False result from the default member (row, scroll offset, zoom width, class filter, X
        ' range) means the task is not drawn. The hit-test rectangles are emptied so that clicks
        ' cannot select an invisible task.
        If Not Me(lRow, CInt(pChartStartXOffset), pChartZoomWidth, pHideTasksForClassesNotSelected, lXStart, lXEnd) Then
            mTaskSelectionRectangle = Rectangle.Empty
            mStartHandle = Rectangle.Empty
            mEndHandle = Rectangle.Empty
            Return False
        End If

        ' The Y position includes the row scroll and the print page offset, so the same row lands
        ' on the right spot on screen and on each printed page.
        lYCenter = CInt(lRow.TaskCenter + pYoffset + pPageOffset)
        If pDrawAsShadow And pDisplayShadowTasks Then
            Select Case pShadowTaskDisplayLocation
                Case DalreliaGeneral.eShadowTaskDisplayLocation.RowTop
                    ' RowTop plus half the highlight height puts the shadow's band flush with the
                    ' row top. For example, RowTop 100, both offsets 0 and half height 4 give a
                    ' centre of 104. RowBottom mirrors this upward.
                    lYCenter = CInt(lRow.RowTop + pYoffset + pPageOffset + pTaskHighLightHeightHalfPixels)
                Case DalreliaGeneral.eShadowTaskDisplayLocation.RowBottom
                    lYCenter = CInt(lRow.RowBottom + pYoffset + pPageOffset - pTaskHighLightHeightHalfPixels)
            End Select
        End If
        ' On a print page only the rows between the chart top and bottom are drawn.
        If MainModule.sPrinting And pBottomOfChart > pTopOfChart Then
            ' This test only applies while printing with a real band (bottom above top). A task
            ' whose centre is outside the band is skipped, so it is not cut across two pages.
            If lYCenter < pTopOfChart Or lYCenter > pBottomOfChart Then Return False
        End If

        ' These are stored before the ends are clipped below, so mDrawXWidthPixels is the full
        ' unclipped width even when the bar runs off the chart.
        mPageOffset = pPageOffset
        mDrawXStartPixels = lXStart
        mDrawXEndPixels = lXEnd
        mDrawXWidthPixels = lXEnd - lXStart
        mDrawYStartPixels = lYCenter
        mTaskLineYLoc = lYCenter

        ' Ends outside the chart are cut at its edges and get no end marker.
        lDrawStart = (lXStart >= 0)
        lDrawEnd = (lXEnd <= pChartZoomWidth)
        If Not lDrawStart Then lXStart = 0
        If Not lDrawEnd Then lXEnd = pChartZoomWidth

        If lProps.TaskBarStyle = DalreliaGeneral.eTaskBarStyle.Rectangle Then
            lHeight = CInt(lProps.TaskRectangleHeightPixels)
        Else
            lHeight = CInt(lProps.TaskLineHeightPixels)
        End If
        ' A zero or negative height from the properties is raised to 1 so the bar rectangle never
        ' collapses.
        If lHeight < 1 Then lHeight = 1
        lLineWidth = CInt(lProps.PenTaskNormal.Width)
        lRadius = CInt(lProps.TaskLineEndRadiusPixels)
        lSelectionHeight = CInt(lProps.TaskSelectionHeightPixels)
        ' The selection area is kept inside a band row when one is given. For example, a 24-pixel
        ' selection in a 20-pixel band row becomes 20, while a band height of 0 leaves it as it
        ' is.
        If pBandRowHeight > 0 And lSelectionHeight > pBandRowHeight Then lSelectionHeight = pBandRowHeight

        ' The bar is centred on the task line using integer halves. A height of 7 at centre 50
        ' gives a top of 47, so the bar covers 47..53.
        mTaskBar = New Rectangle(lXStart, lYCenter - lHeight \ 2, lXEnd - lXStart, lHeight)
        mTaskSelectionRectangle = New Rectangle(lXStart, lYCenter - lSelectionHeight \ 2, lXEnd - lXStart, lSelectionHeight)
        If lDrawStart Then
            ' Each end handle is a square of side twice the end radius, centred on the bar end, so
            ' hit tests match the drawn end marker.
            mStartHandle = New Rectangle(lXStart - lRadius, lYCenter - lRadius, 2 * lRadius, 2 * lRadius)
        Else
            mStartHandle = Rectangle.Empty
        End If
        If lDrawEnd Then
            mEndHandle = New Rectangle(lXEnd - lRadius, lYCenter - lRadius, 2 * lRadius, 2 * lRadius)
        Else
            mEndHandle = Rectangle.Empty
        End If

        ' Pen and fill: selected, then critical, impacted, no predecessors/successors, completed.
        lPen = lProps.PenTaskNormal
        lBrush = lProps.BrushTaskNormal
        If Completed Then lBrush = lProps.BrushTaskComplete
        If pDisplayTaskNoPredecessors And mPredecessors IsNot Nothing Then
            If mPredecessors.Count = 0 Then lBrush = lProps.BrushTaskNoPreds
        End If
        If pDisplayTaskNoSuccessors And mSuccessors IsNot Nothing Then
            ' A task with no successors is filled with the same BrushTaskNoPreds as one with no
            ' predecessors.
            If mSuccessors.Count = 0 Then lBrush = lProps.BrushTaskNoPreds
        End If
        If mImpactedTask Then lBrush = lProps.BrushTaskImpacted
        If pDisplayCriticalPath And mCritical Then lBrush = lProps.BrushTaskCritical
        If mIAMShadowTask Or pDrawAsShadow Then lPen = lProps.PenTaskShadow
        ' Selection and every kind of highlight apply only on screen. A printed page shows the
        ' plain state colours.
        If Not MainModule.sPrinting Then
            If mSelected Then
                lPen = lProps.PenTaskSelected
                lBrush = lProps.BrushTaskSelected
                lHighlight = True
            End If
            If pHighLightTasksWithSelectedBand And mBand IsNot Nothing Then
                If mBand.Selected Then lHighlight = True
            End If
            If pDisplayTrendEnabled And mTrendData Then lHighlight = True
            ' Search highlighting reads the flags of mProject, not the pProject argument.
            ' Depending on which flag is set, either matching or non-matching tasks get the band.
            If (mProject.mDisplayHideTaskSearchSelected And mSearchSelected) Or _
               (mProject.mDisplayHideTaskSearchUnSelected And Not mSearchSelected) Then lHighlight = True
        End If

        ' The highlight band lies behind the bar.
        If lHighlight And pTaskHighLightHeightPixels > 0 Then
            pG.FillRectangle(lProps.BrushTaskSelected, lXStart, lYCenter - pTaskHighLightHeightHalfPixels, lXEnd - lXStart, pTaskHighLightHeightPixels)
        End If

        If mMileStone Then
            ' A milestone with no properties of its own gets the default milestone properties on
            ' first draw, and keeps them afterwards.
            If mPropertiesMileStone Is Nothing Then mPropertiesMileStone = lProps.MileStoneDefault
            ' The milestone symbol supplies its own selection rectangle in place of the bar one.
            ' The end handles are emptied so end-handle hit tests never match a milestone.
            mTaskSelectionRectangle = DrawMilestone(pG, mTaskBar, pXoffset, pXscale, pYoffset, pYscale, lRow)
            mStartHandle = Rectangle.Empty
            mEndHandle = Rectangle.Empty
        Else
            ' The bar style itself is drawn by DrawTaskBar. The Long default calendar id is
            ' narrowed with CInt, which raises an OverflowException for a value outside the
            ' Integer range.
            DrawTaskBar(pG, pProjCal, lPen, lBrush, lProps.PenProgress, mTaskBar, lLineWidth, pXscale, _
                        lDrawStart, lDrawEnd, pXoffset, pYoffset, pYscale, pNoWorkVertHatch, _
                        CInt(pChartStartXOffset), pChartZoomWidth, pChartEndDay.XEndPixels, _
                        pDisplayCriticalPath, pDisplayTasksAtEarlyStart, pDisplayTasksAtLateStart, _
                        pDisplayTasksAtProgress, pDisplayTaskNonWorkedDays, CInt(pDefaultCalendarZID), lProps, lRow)

            ' Lock marks (screen only): a user restriction takes precedence over frozen.
            If Not MainModule.sPrinting Then
                ' The lock mark is a square of side TaskBarOffset at the top of the bar, inset by
                ' half that offset from the drawn (clipped) start.
                Dim lLockRect As New Rectangle(lXStart + lProps.TaskBarOffsetHalf, mTaskBar.Y, lProps.TaskBarOffset, lProps.TaskBarOffset)
                If mUserRestricted Then
                    MainModule.DrawFrozenLock(pG, System.Drawing.Pens.DarkRed, lProps.BrushFrozen, lLockRect, _
                                              lProps.TaskBarOffset, lProps.TaskBarOffset2X, lProps.TaskBarOffsetHalf)
                ElseIf mFrozen Then
                    MainModule.DrawFrozenLock(pG, lProps.PenFrozen, lProps.BrushFrozen, lLockRect, _
                                              lProps.TaskBarOffset, lProps.TaskBarOffset2X, lProps.TaskBarOffsetHalf)
                End If
            End If

            ' Handles appear only for a selected task on screen, and only at ends that were not
            ' cut at the chart edge (non-empty handle rectangles).
            If mSelected And Not pHideHandles And Not MainModule.sPrinting Then
                If Not mStartHandle.IsEmpty Then pG.DrawRectangle(lProps.PenTaskSelected, mStartHandle)
                If Not mEndHandle.IsEmpty Then pG.DrawRectangle(lProps.PenTaskSelected, mEndHandle)
            End If
        End If

        ' Task name, placed against the bar.
        If Not pHideTaskName And mTaskName IsNot Nothing Then
            If pDisplayTaskText Or pDisplayTaskNumbers Or pDisplayTaskActivityIDs Then
                Dim lTextOffset As Single = 0
                ' Shadow tasks shift their name by the shadow text offset so it does not sit over
                ' the live task's name.
                If mIAMShadowTask Or pDrawAsShadow Then lTextOffset = pShadowTextOffsetPixels
                ' The name is drawn with the row scroll plus the page offset and the final bar
                ' rectangle, so it follows the bar on both screen and paper.
                mTaskName.Draw(pG, CInt(pChartStartXOffset), pChartZoomWidth, pViewPortBounds, pChartStartXPixels, _
                               CInt(pYoffset) + pPageOffset, False, lProps.TaskBarOffset, lProps.TaskBarOffsetHalf, _
                               pDisplayTaskNumbers, pDisplayTaskText, pDisplayTaskActivityIDs, lTextOffset, mTaskBar)
            End If
        End If

        ' Extra text under the bar: search codes, resource names, accounting value, total float.
        Dim lTextFont As Font = lProps.NotesDefaultResource.TextFont
        Dim lTextBrush As Brush = lProps.NotesDefaultResource.TextBrush
        ' Text lines stack downward from one pixel below the bar. Each line that is drawn moves
        ' lTextY down by the font height.
        Dim lTextY As Single = mTaskBar.Bottom + 1
        ' If the resource note style has no font or brush, all the extra text is skipped.
        If lTextFont IsNot Nothing And lTextBrush IsNot Nothing Then
            If pDisplayTaskCodes Then
                Dim lCodes As String = TaskSearchCodesText()
                If lCodes <> "" Then
                    pG.DrawString(lCodes, lTextFont, lTextBrush, lXStart, lTextY)
                    lTextY += lTextFont.GetHeight(pG)
                End If
            End If
            If pDisplayResourceNames And mResourceAssignments IsNot Nothing Then
                Dim lNames As String = mResourceAssignments.ToString
                If lNames <> "" Then
                    If pDisplayResourceLocation = DalreliaGeneral.eResourceDisplayLocation.Right Then
                        ' With the Right location, the names are centred vertically on the task
                        ' line, two pixels past the end handle, and do not use a line in the stack
                        ' under the bar.
                        pG.DrawString(lNames, lTextFont, lTextBrush, lXEnd + lRadius + 2, lYCenter - lTextFont.GetHeight(pG) / 2)
                    Else
                        pG.DrawString(lNames, lTextFont, lTextBrush, lXStart, lTextY)
                        lTextY += lTextFont.GetHeight(pG)
                    End If
                End If
            End If
            If pDisplayTaskAccounting Then
                Dim lValue As Single
                ' An accounting choice other than earned value or actual cost shows the planned
                ' total value.
                Select Case pDisplayTaskAccountingValue
                    Case DalreliaGeneral.eTaskDisplayAccountingValue.EarnedValue
                        lValue = mEarnedTotalValue
                    Case DalreliaGeneral.eTaskDisplayAccountingValue.ActualCost
                        lValue = mActualTotalCost
                    Case Else
                        lValue = mPlannedTotalValue
                End Select
                ' For example, 12345.6 is shown as "12,345.60".
                pG.DrawString(Format(lValue, "#,##0.00"), lTextFont, lTextBrush, lXStart, lTextY)
                lTextY += lTextFont.GetHeight(pG)
            End If
            If pDisplayTotalFloat Then
                ' Total float is placed to the right of the bar at its top, for example "TF:3.1"
                ' for 3.14, and does not move the stack under the bar.
                pG.DrawString("TF:" & Format(mTotalFloat, "0.#"), lTextFont, lTextBrush, lXEnd + lRadius + 2, mTaskBar.Top)
            End If
        End If

        ' These flags are only set once every early exit has been passed.
        mDrawn = True
        mIsVisible = True
        Return True

    End Function

    ''' <summary>
    ''' The task's search code values in slot order, separated by spaces; empty slots are left out.
    ''' </summary>
    Private Function TaskSearchCodesText() As String
        Dim lText As String = ""
        ' The six code slots are read in order 1 to 6, so the order of the text follows the slots.
        ' For example, A, an empty slot and B give "A B".
        For Each lCode As cActivitySearchCode In New cActivitySearchCode() {mTaskSearchCode1, mTaskSearchCode2, mTaskSearchCode3, _
                                                                          mTaskSearchCode4, mTaskSearchCode5, mTaskSearchCode6}
            If lCode IsNot Nothing Then
                ' A space is added only between values, so there is no leading or trailing space.
                If lText <> "" Then lText &= " "
                lText &= lCode.Value
            End If
        Next
        Return lText
    End Function

    ''' <summary>
    ''' Rectangle style: the bar is filled, the non-work spans of a work-time task are shaded, the
    ''' progress is shown inside the bar (hatched, or as a line through its middle with the progress
    ''' pen), and the outline is drawn. An end cut off at the chart edge gets no side line.
    ''' </summary>
    Private Sub DrawRectangleTaskBar(ByVal pG As Graphics, ByVal pProjCal As cProjectSpan, ByVal pPen As Pen, ByVal pBrush As Brush, ByVal pPenProgress As Pen,
        ByVal pRect As Rectangle, ByVal pLineWidth As Integer, ByVal pDrawStart As Boolean, ByVal pDrawEnd As Boolean,
        ByVal pXoffset As Single, ByVal pXScale As Single, ByVal pYOffset As Single, ByVal pYScale As Single,
        ByVal pDisplayNoWorkVerticalHatch As Boolean,
        ByVal pChartStartXOffset As Integer, ByVal pChartZoomWidth As Integer, ByVal pChartEndDayXEndPixels As Integer,
        ByVal pDisplayCriticalPath As Boolean, ByVal pDisplayTasksAtEarlyStart As Boolean, ByVal pDisplayTasksAtLateStart As Boolean,
        ByVal pDisplayTaskProgress As Boolean, ByVal pDefaultDisplayCalendarZID As Integer,
        ByVal pDisplayProperties As cProperties, ByVal pDisplayChartRow As cChartRow)

        ' A bar clipped to zero width draws nothing, not even its outline.
        If pRect.Width <= 0 Then Exit Sub
        ' The fill goes first so that the non-work shading, the progress and the outline are
        ' painted over it.
        pG.FillRectangle(pBrush, pRect)

        ' Non-work spans are shaded only for tasks whose duration runs on work time.
        If mDurationType = DalreliaGeneral.eDurationType.WorkTime Then
            DrawRectTaskNoWorkSpan(pG, pProjCal, pPen, pRect, pLineWidth, pChartStartXOffset, pXScale, pChartZoomWidth, pDefaultDisplayCalendarZID)
        End If

        ' Progress as for the line styles: only for a started task while tasks are not shown at
        ' their early or late dates.
        If pDisplayTaskProgress And Not pDisplayTasksAtEarlyStart And Not pDisplayTasksAtLateStart Then
            ' #12:00:00 AM# is the default Date value, so this asks for a set actual start as well
            ' as some completed duration.
            If mActualStart > #12:00:00 AM# And DurationComplete > 0 Then
                ' This refreshes mProgressEndDay before it is read. A Nothing result leaves the
                ' bar without progress.
                SetProgressEndDay(mProject, -1)
                If mProgressEndDay IsNot Nothing Then
                    ' The progress end is the display end of the progress day at the current
                    ' scroll, scaled, and is capped at the bar's right edge. For example, 120 * 2
                    ' = 240 against a right edge of 200 gives 200.
                    Dim lXProgressEnd As Integer = CInt(mProgressEndDay.XEndDisplayPixels(pChartStartXOffset) * pXScale)
                    If lXProgressEnd > pRect.Right Then lXProgressEnd = pRect.Right
                    ' Progress that ends at or before the bar's left edge, for example when the
                    ' start was clipped off the chart, draws nothing.
                    If lXProgressEnd > pRect.Left Then
                        If pDisplayProperties.DisplayTaskProgressAsHatchStyle Then
                            pG.FillRectangle(pDisplayProperties.BrushHatchProgress, pRect.Left, pRect.Top, lXProgressEnd - pRect.Left, pRect.Height)
                        Else
                            Dim lYMiddle As Integer = pRect.Top + pRect.Height \ 2
                            pG.DrawLine(pPenProgress, pRect.Left, lYMiddle, lXProgressEnd, lYMiddle)
                        End If
                    End If
                End If
            End If
        End If

        ' The outline is drawn last so that it stays visible over the fill, the shading and the
        ' hatched progress.
        pG.DrawLine(pPen, pRect.Left, pRect.Top, pRect.Right, pRect.Top)
        pG.DrawLine(pPen, pRect.Left, pRect.Bottom, pRect.Right, pRect.Bottom)
        If pDrawStart Then pG.DrawLine(pPen, pRect.Left, pRect.Top, pRect.Left, pRect.Bottom)
        If pDrawEnd Then pG.DrawLine(pPen, pRect.Right, pRect.Top, pRect.Right, pRect.Bottom)
    End Sub

    ''' <summary>
    ''' Line style with round ends: the task line through the middle of pRect, span by span, with a
    ''' filled circle of the end radius at each end that is on the chart.
    ''' </summary>
    Private Sub DrawLineCircleTaskBar(ByVal pG As Graphics, ByVal pProjCal As cProjectSpan, ByVal pPen As Pen, ByVal pBrush As Brush,
        ByVal pRect As Rectangle, ByVal pLineWidth As Integer, ByVal pDrawStart As Boolean, ByVal pDrawEnd As Boolean,
        ByVal pXoffset As Single, ByVal pXScale As Single, ByVal pYOffset As Single, ByVal pYScale As Single,
        ByVal pChartStartXOffset As Integer, ByVal pChartZoomWidth As Integer,
        ByVal pDisplayNoWorkVerticalHatch As Boolean, ByVal pDisplayTaskHiddenWorkDays As Boolean,
        ByVal pDefaultDisplayCalendarZID As Integer, ByVal pDisplayProperties As cProperties, ByVal pDisplayChartRow As cChartRow)

        ' False, False gives round markers at both ends.
        DrawLineTaskBarWithEnds(pG, pProjCal, pPen, pBrush, pRect, pDrawStart, pDrawEnd, pXScale, pYOffset, pYScale,
                                pChartStartXOffset, pChartZoomWidth, pDisplayNoWorkVerticalHatch, pDisplayTaskHiddenWorkDays,
                                pDefaultDisplayCalendarZID, pDisplayProperties, False, False)
    End Sub

    ''' <summary>
    ''' Line style with square ends.
    ''' </summary>
    Private Sub DrawLineSquareTaskBar(ByVal pG As Graphics, ByVal pProjCal As cProjectSpan, ByVal pPen As Pen, ByVal pBrush As Brush,
        ByVal pRect As Rectangle, ByVal pLineWidth As Integer, ByVal pDrawStart As Boolean, ByVal pDrawEnd As Boolean,
        ByVal pXoffset As Single, ByVal pXScale As Single, ByVal pYOffset As Single, ByVal pYScale As Single,
        ByVal pChartStartXOffset As Integer, ByVal pChartZoomWidth As Integer,
        ByVal pDisplayNoWorkVerticalHatch As Boolean, ByVal pDisplayTaskHiddenWorkDays As Boolean,
        ByVal pDefaultDisplayCalendarZID As Integer, ByVal pDisplayProperties As cProperties, ByVal pDisplayChartRow As cChartRow)

        ' True, True gives square markers at both ends.
        DrawLineTaskBarWithEnds(pG, pProjCal, pPen, pBrush, pRect, pDrawStart, pDrawEnd, pXScale, pYOffset, pYScale,
                                pChartStartXOffset, pChartZoomWidth, pDisplayNoWorkVerticalHatch, pDisplayTaskHiddenWorkDays,
                                pDefaultDisplayCalendarZID, pDisplayProperties, True, True)
    End Sub

    ''' <summary>
    ''' Line style with a square start and a round finish.
    ''' </summary>
    Private Sub DrawLineSquareCircleTaskBar(ByVal pG As Graphics, ByVal pProjCal As cProjectSpan, ByVal pPen As Pen, ByVal pBrush As Brush,
        ByVal pRect As Rectangle, ByVal pLineWidth As Integer, ByVal pDrawStart As Boolean, ByVal pDrawEnd As Boolean,
        ByVal pXoffset As Single, ByVal pXScale As Single, ByVal pYOffset As Single, ByVal pYScale As Single,
        ByVal pChartStartXOffset As Integer, ByVal pChartZoomWidth As Integer,
        ByVal pDisplayNoWorkVerticalHatch As Boolean, ByVal pDisplayTaskHiddenWorkDays As Boolean,
        ByVal pDefaultDisplayCalendarZID As Integer, ByVal pDisplayProperties As cProperties, ByVal pDisplayChartRow As cChartRow)

        ' True, False gives a square start and a round finish.
        DrawLineTaskBarWithEnds(pG, pProjCal, pPen, pBrush, pRect, pDrawStart, pDrawEnd, pXScale, pYOffset, pYScale,
                                pChartStartXOffset, pChartZoomWidth, pDisplayNoWorkVerticalHatch, pDisplayTaskHiddenWorkDays,
                                pDefaultDisplayCalendarZID, pDisplayProperties, True, False)
    End Sub

    ''' <summary>
    ''' The line styles share this: the line through the middle of pRect drawn by DrawLineTaskSpan
    ''' (non-work spans and hidden work days included), then a filled end marker of the end radius
    ''' at each end on the chart, a square or a circle as asked.
    ''' </summary>
    Private Sub DrawLineTaskBarWithEnds(ByVal pG As Graphics, ByVal pProjCal As cProjectSpan, ByVal pPen As Pen, ByVal pBrush As Brush,
        ByVal pRect As Rectangle, ByVal pDrawStart As Boolean, ByVal pDrawEnd As Boolean,
        ByVal pXScale As Single, ByVal pYOffset As Single, ByVal pYScale As Single,
        ByVal pChartStartXOffset As Integer, ByVal pChartZoomWidth As Integer,
        ByVal pDisplayNoWorkVerticalHatch As Boolean, ByVal pDisplayTaskHiddenWorkDays As Boolean,
        ByVal pDefaultDisplayCalendarZID As Integer, ByVal pDisplayProperties As cProperties,
        ByVal pSquareStart As Boolean, ByVal pSquareEnd As Boolean)

        ' The line runs through the integer middle of the bar. For example, Top 10 and Height 7
        ' give 13.
        Dim lYMiddle As Integer = pRect.Top + pRect.Height \ 2
        Dim lRadius As Integer = CInt(pDisplayProperties.TaskLineEndRadiusPixels)

        DrawLineTaskSpan(pG, pProjCal, pPen, pRect.Left, pRect.Right, 0, pXScale, lYMiddle, pYOffset, pYScale,
                         pChartStartXOffset, pChartZoomWidth, pDisplayNoWorkVerticalHatch, pDisplayTaskHiddenWorkDays,
                         pDefaultDisplayCalendarZID, pDisplayProperties)

        ' An end radius of zero or less leaves a bare line with no markers.
        If lRadius <= 0 Then Exit Sub
        If pDrawStart Then
            If pSquareStart Then
                ' Markers are filled after the line so they cover its ends. For example, radius 4
                ' at x 300 and middle 13 fills the 8 by 8 square from (296, 9).
                pG.FillRectangle(pBrush, pRect.Left - lRadius, lYMiddle - lRadius, 2 * lRadius, 2 * lRadius)
            Else
                pG.FillEllipse(pBrush, pRect.Left - lRadius, lYMiddle - lRadius, 2 * lRadius, 2 * lRadius)
            End If
        End If
        If pDrawEnd Then
            If pSquareEnd Then
                pG.FillRectangle(pBrush, pRect.Right - lRadius, lYMiddle - lRadius, 2 * lRadius, 2 * lRadius)
            Else
                pG.FillEllipse(pBrush, pRect.Right - lRadius, lYMiddle - lRadius, 2 * lRadius, 2 * lRadius)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handle for turning a selected milestone: a small circle on the symbol's turned +X axis, just
    ''' outside the symbol, joined to its centre. Dragging it turns the symbol toward the mouse
    ''' (RotateMilestone); OverMilestoneRotateHandle tests against mMilestoneRotateHandle.
    ''' </summary>
    Private Sub DrawMilestoneRotateHandle(ByVal pG As Graphics, ByVal pLocation As Size)
        ' The handle's side follows the property offset but is never below 4 pixels, so it stays
        ' large enough to grab.
        Dim lSide As Integer = mProperties.TaskBarOffset2X
        If lSide < 4 Then lSide = 4
        ' A point past the symbol's half height by one handle side, on the +X axis, is turned with
        ' the milestone's rotation. For example, half height 10, side 6 and no rotation give (16,
        ' 0).
        Dim lArm As PointF = mPropertiesMileStone.RotatedPoint(New PointF(mPropertiesMileStone.HalfHeightPixels + lSide, 0))
        ' pLocation carries the symbol centre as a Size, so the handle centre is that centre plus
        ' the turned arm.
        Dim lCenterX As Integer = CInt(pLocation.Width + lArm.X)
        Dim lCenterY As Integer = CInt(pLocation.Height + lArm.Y)

        ' The stored rectangle is the same one that is filled and outlined below, so the hit test
        ' matches what is drawn.
        mMilestoneRotateHandle = New Rectangle(lCenterX - lSide \ 2, lCenterY - lSide \ 2, lSide, lSide)
        ' The arm is drawn before the handle, so the handle covers the arm's outer end.
        pG.DrawLine(mPropertiesMileStone.PenBorder, pLocation.Width, pLocation.Height, lCenterX, lCenterY)
        pG.FillEllipse(mProperties.BrushTaskSelected, mMilestoneRotateHandle)
        pG.DrawEllipse(mPropertiesMileStone.PenBorder, mMilestoneRotateHandle)
    End Sub

#End Region

End Class
