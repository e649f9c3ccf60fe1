#Region " Imports "

Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D

#End Region

Partial Public Class cTask

#Region "Member Variables"
    ' Task Text Properties
    ' End   Task Text Properties

    ' Chart Schedule Day Stuff
    ' End   Chart Schedule Day Stuff

    ' Actual Schedule Task Stuff


    ' Critical Path Stuff

    ' End  Critical Path Stuff

    ' Error Checking Stuff

#End Region

#Region "Task End Handle"
    ''' <summary>
    ''' If the two handles overlap, the start handle wins. When neither handle is hit, both
    ''' flags are cleared but mSelected is left as it was.
    ''' </summary>
    Public Function TaskEndHandleSelected(ByVal pPt As Point) As Boolean
        ' Test if the pPt is within the start or end handle.
        ' This is called from a MouseDown routine to determine if the End Handle has been MouseDowned

        ' Test whether the user clicked in the start handle
        If mStartHandle.Contains(pPt) Then
            mStartHandleSelected = True
            mEndHandleSelected = False
            mSelected = True
            Return True
        Else
            mStartHandleSelected = False
        End If
        ' Test whether the user clicked in the end handle
        If mEndHandle.Contains(pPt) Then
            mEndHandleSelected = True
            mStartHandleSelected = False
            mSelected = True
            Return True
        Else
            mEndHandleSelected = False
        End If
        Return False
    End Function

    Public ReadOnly Property StartHandleSelected() As Boolean
        Get
            Return mStartHandleSelected
        End Get
    End Property


    Public ReadOnly Property EndHandleSelected() As Boolean
        Get
            Return mEndHandleSelected
        End Get
    End Property

#End Region

#Region "Rotate Milestone"
    Public Sub RotateMilestone(ByVal pMouseX As Integer, ByVal pMouseY As Integer)
        mPropertiesMileStone.RotateByHandle(pMouseX, pMouseY)
    End Sub


#End Region
#Region "New Task Properties"

    Public Property TextDeltaXLoc() As Integer
        Get
            Return (mTextDeltaXLoc)
        End Get
        Set(ByVal value As Integer)
            mTextDeltaXLoc = value
        End Set
    End Property


    Public Property TextDeltaYLoc() As Integer
        Get
            Return (mTextDeltaYLoc)
        End Get
        Set(ByVal value As Integer)
            mTextDeltaYLoc = value
        End Set
    End Property

    Public Property TextDeltaWidth() As Integer
        Get
            Return (mTextDeltaWidth)
        End Get
        Set(ByVal value As Integer)
            mTextDeltaWidth = value
        End Set
    End Property

    Public Property TextDeltaHeight() As Integer
        Get
            Return (mTextDeltaHeight)
        End Get
        Set(ByVal value As Integer)
            mTextDeltaHeight = value
        End Set
    End Property

    Public Property TaskBar() As Rectangle
        Get
            Return mTaskBar
        End Get
        Set(ByVal pRectangle As Rectangle)
            mTaskBar = pRectangle
        End Set
    End Property

    Public Property TaskSelectionRectangle() As Rectangle
        Get
            Return mTaskSelectionRectangle
        End Get
        Set(ByVal pRectangle As Rectangle)
            mTaskSelectionRectangle = pRectangle

        End Set
    End Property

    ''' <summary>
    ''' Measured from the start day's left edge to the finish day's right edge. Both days must
    ''' be set.
    ''' </summary>
    Public ReadOnly Property LengthPixels(ByVal pChartStartXOffset As Integer) As Single
        Get

            Return mFinishDay.XEndPixels - mStartDay.XStartPixels
        End Get

    End Property

#End Region

#Region "Add / Remove to Row / Band"
    ''' <summary>
    ''' Joins the band before the row. mTaskRow takes the row ID through CInt, which throws
    ''' OverflowException for IDs outside Int32.
    ''' </summary>
    Public Function AddToRowAndBand(ByVal pRow As cChartRow, ByVal pBand As cBand, ByVal pResetBandSpan As Boolean) As Boolean
        ' In order to be added:
        ' 1. The row needs to exist.
        ' 2. The task's band needs to exist
        ' 3. The band needs to be in the row(cTasks constructor)

        ' Add the task to the row;
        If pRow Is Nothing Then
            Debug.Print("cTask.AddToRowAndBand - pRow is nothing")
            Return False
        End If

        If pBand Is Nothing Then
            Debug.Print("cTask.AddToRowAndBand - pBand is nothing")
            Return False
        End If

        pBand.TaskAdd(Me, pResetBandSpan)
        mBand = pBand

        pRow.Tasks.Add(Me, False)
        mChartRow = pRow
        mTaskRow = CInt(pRow.ID)

        Return True

    End Function
    ''' <summary>
    ''' Any exception during the lookup or the move is logged and returns False.
    ''' </summary>
    Public Function ChangeBand(ByVal pProject As cDalreliaProject, ByVal pBandGUID As String) As Boolean
        Try
            ''9/8/09 added try catch
            Dim vBand As cBand = pProject.Bands.Item(pBandGUID)
            If ChangeBand(vBand) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Debug.Print("cTask:ChangeBand during Checkin Error - " & ex.Message)
            Return False
        End Try
    End Function
    Public Function ChangeBand(ByVal pNewBand As cBand) As Boolean
        If pNewBand Is Nothing Then Return False
        ' The task is taken out of the old band before mBand changes, so the old band shrinks
        ' its span. The task is always added back, even when the band is the same.
        If mBand IsNot Nothing Then mBand.TaskRemove(Me, True)  ' 3/24/10-increase of band span was always reset at completion, 1/16/2013-new shrinking of band span
        ' 3/31/10 need to always add the task to band---otherwise if the shadow project moves some tasks 
        ' that fall within the band setting dates, the points at which the band dates change will change!
        mBand = pNewBand
        pNewBand.TaskAdd(Me, True)
        Return True

    End Function
    ''' <summary>
    ''' Removes the task from the old row's list before adding it to the new one. Only a
    ''' non-shadow task moves its shadow along with it.
    ''' </summary>
    Public Function MoveToNewRow(ByVal pMoveToRow As cChartRow) As Boolean
        If mFrozen Or mUserRestricted Then Return False

        ' Add the task to the row;
        If pMoveToRow Is Nothing Then
            Debug.Print("cTask.MoveToRow - pMoveToRow is nothing")
            Return False
        End If
        If pMoveToRow.ID <= mBand.ChartRow.ID Then
        End If
        mChartRow.Tasks.Remove(Me, False)
        mChartRow = pMoveToRow
        mTaskRow = CInt(mChartRow.ID)
        mChartRow.Tasks.Add(Me, False)
        If Not mIAMShadowTask Then
            If mShadowTask IsNot Nothing Then
                mShadowTask.ChartRow = mChartRow
            End If

        End If
        Return True


    End Function
    Public Function MoveToNewRow(ByVal pProject As cDalreliaProject, ByVal pRowID As Int64) As Boolean
        ' Only a row of the task's own project is accepted. Asking for the current row returns
        ' False.
        If pProject.globalID <> mProject.globalID Then Return False
        If mChartRow.ID <> pRowID Then
            Dim vRow As cChartRow = pProject.ProjChart.ChartRows.ItemWithRowNumberOf(pRowID)
            Return MoveToNewRow(vRow)

        Else
            Return False
        End If
    End Function

    Public Function MoveToNewRow(ByVal pDeltaRows As Integer) As Boolean
        Dim vRow As cChartRow
        Dim vRowNewRowID As Integer
        If mChartRow Is Nothing Then Return False
        vRowNewRowID = mChartRow.ID + pDeltaRows
        Dim vChartRows As colChartRows = mProject.ProjChart.ChartRows
        If vChartRows Is Nothing Then Return False
        ' Rows are grown with 5 spare. For example, 20 rows and a target of row 23 add 8 rows.
        If vRowNewRowID > mChartRow.ChartRows.Count Then vChartRows.AddRows(vRowNewRowID - vChartRows.Count + 5)
        vRow = vChartRows(vRowNewRowID)
        Return MoveToNewRow(vRow)
    End Function
    ''' <summary>
    ''' Unlike MoveToNewRow, this never removes the task from any earlier row's list.
    ''' </summary>
    Public Function PasteToNewRow(ByVal pMoveToRow As cChartRow) As Boolean
        If mFrozen Or mUserRestricted Then Return False

        ' Add the task to the row;
        If pMoveToRow Is Nothing Then
            Debug.Print("cTask.MoveToRow - pMoveToRow is nothing")
            Return False
        End If
        mChartRow = pMoveToRow
        mTaskRow = CInt(mChartRow.ID)
        mChartRow.Tasks.Add(Me, False)
        Return True


    End Function

    Public Function PasteToNewRow(ByVal pDeltaRows As Integer, ByVal pChartRows As colChartRows) As Boolean
        Dim vRow As cChartRow
        Dim vRowNewRowID As Integer
        If mChartRow Is Nothing Then Return False
        If pDeltaRows <> 0 Then
            vRowNewRowID = mChartRow.ID + pDeltaRows
            ' Targets above row 1 insert rows at the top, and the task goes to row 1. For
            ' example, -2 inserts 3 rows and 0 inserts 1.
            If vRowNewRowID < 1 Then
                pChartRows.InsertRowBefore(1, (vRowNewRowID * -1) + 1)
                vRowNewRowID = 1
            ElseIf vRowNewRowID > pChartRows.Count Then
                pChartRows.AddRows(vRowNewRowID - pChartRows.Count + 5)
            End If
            vRow = pChartRows(vRowNewRowID)    '9/19/11 this is faster than ItemWithRowNumberOf(vRowNewRowID)
            mChartRow = vRow
        End If
        ' With a zero delta, the task is added to its current row's list again.
        mChartRow.Tasks.Add(Me, False)
        mTaskRow = CInt(mChartRow.ID)
        Return True

    End Function
#End Region

#Region "Set Start"

    Public Function MoveToEarlierStartSameDuration(ByVal pNewStartDay As cCalendarDay, Optional ByVal pPasteTasks As Boolean = False) As Boolean
        ' 1/6/2012 Checks made in cTasks.MoveToLaterStartSameDuration and .UpdateStartSameDuration
        Dim vTaskStartDay As cCalendarDay
        Dim vTaskEndDay As cCalendarDay

        ' A frozen or user-restricted task is left where it is. Nothing converts to False for
        ' this Boolean result.
        If mFrozen Or mUserRestricted Then Return Nothing

        ' This routine moves a task T days earlier keeping the duration the same
        ' If the Start Day is null then return
        If pNewStartDay Is Nothing Then Return False

        ' Also needs to get the New End Date

        If Not pPasteTasks Then
            ' A Date compared with Nothing is compared with Date.MinValue, so this means an
            ' actual start is recorded. Exit Function then returns False with the dates
            ' unchanged.
            If mProject.PropertiesChart.ChartAllowStartedTasksToBeMoved = False And ActualStart > Nothing Then Exit Function
        End If

        ' If the target day is the current start, this returns False without touching the
        ' start, the finish or the calendar.
        If pNewStartDay.DayDate = Start Then Exit Function

        ' If there are no changes then just return;
        vTaskStartDay = GetNewStartDay(pNewStartDay)
        vTaskEndDay = GetNewEndDay(vTaskStartDay)
        If vTaskStartDay Is Nothing = False And vTaskEndDay Is Nothing = False Then

            ' Set The New Start and Finish Dates
            Start = vTaskStartDay.DayDate
            mScheduledStart = Start

            ' 7/8/10 pass the proj calendar to the new end day routine
            Finish = vTaskEndDay.DayDate
            mScheduledFinish = Finish
            ' A non-empty scheduled finish whose time of day is earlier than this fixed time
            ' of day is raised to it on the same date.
            If mScheduledFinish > Nothing AndAlso mScheduledFinish.TimeOfDay < New DateTime(863990000000).TimeOfDay Then _
                mScheduledFinish = mScheduledFinish.Date.Add(New DateTime(863990000000).TimeOfDay)
            Return True
        Else
            Return False

        End If

    End Function
    ''' <summary>
    ''' Shifts the task by pSpanMoveDeltaDays. Only the sign of the delta decides whether the
    ''' later or the earlier move routine runs.
    ''' </summary>
    Public Sub MoveStart(ByVal pProjCal As cProjectSpan, ByVal pSpanMoveDeltaDays As Integer, ByVal pAllowStartedTaskMove As Boolean, Optional ByVal pPasteTasks As Boolean = False)
        If Not pPasteTasks Then
            If pAllowStartedTaskMove = False And ActualStart > Nothing Then Exit Sub
        End If

        Dim vNewDayDate As Date

        Dim vMoveToDay As cCalendarDay

        ' SpanTime tasks on a chart that does not snap to workdays move by calendar days.
        ' Every other case moves by working days on the task's own calendar.
        If mDurationType = eDurationType.SpanTime And mProject.PropertiesChart.ChartSnapsWorkdays = False Then

            vNewDayDate = Start.AddDays(pSpanMoveDeltaDays)

            ' Move the first day in the task if there is one
            If vNewDayDate > pProjCal.SpanEnd Then
                Dim vTimespanNewSpanEnd As TimeSpan = vNewDayDate.Subtract(pProjCal.SpanEnd)
                Dim vAddDaysToCalender As Integer = vTimespanNewSpanEnd.Days + 30
                If vAddDaysToCalender > 0 Then
                    pProjCal.AddDays(mProject, vAddDaysToCalender)
                    mProject.ProjChart.pbxCalendarRefresh()
                End If

            End If
            vMoveToDay = pProjCal.Day(vNewDayDate)

        Else
            ' WorkTime

            ' Get the New Start Date
            vNewDayDate = mProject.ProjSpan.WorkDaysFromDate(mProject, mTaskCalendarZid, Start, pSpanMoveDeltaDays)
            vMoveToDay = mProject.ProjSpan.Day(vNewDayDate)
        End If

        If vMoveToDay Is Nothing = False Then

            ' A delta of zero moves nothing and only logs.
            If pSpanMoveDeltaDays > 0 Then
                MoveToLaterStartSameDuration(vMoveToDay, pPasteTasks)
            ElseIf pSpanMoveDeltaDays < 0 Then
                MoveToEarlierStartSameDuration(vMoveToDay, pPasteTasks)
            Else
                Debug.Print("colTasks:MoveStart - No Days To Move")
            End If

        Else
            Debug.Print("Error - colTasks:MoveStart:  Move To Day is nothing")
        End If
    End Sub

    ''' <summary>
    ''' Re-bases the task onto a new project span and keeps its offset from the span start. For
    ''' example, a task 10 days after the old span start lands 10 days after the new one.
    ''' </summary>
    Public Sub MoveStart(ByVal pOriginalProjSpan As cProjectSpan, ByVal pNewProjSpan As cProjectSpan, ByVal pOldSpanStartDate As Date, ByVal pNewSpanStartDate As Date, ByVal pSpanMoveDeltaDays As Integer, ByVal pAllowStartedTaskMove As Boolean, Optional ByVal pPasteTasks As Boolean = False)
        Dim vOldStartDate As Date = Start
        If mDurationType = eDurationType.SpanTime And mProject.PropertiesChart.ChartSnapsWorkdays = False Then
            Dim vNewDateDate As Date
            ' A task that begins exactly on the old span start is pinned to the new span
            ' start.
            If vOldStartDate = pOldSpanStartDate Then
                ' The Span Start Date equals the Task Start Day. Use the SpanStart day for the new task Start.
                ' The Task could start before the new SpanStart, but don't let that happen (comment added 10/08/10)
                vNewDateDate = pNewSpanStartDate
            Else

                vNewDateDate = pNewSpanStartDate.AddDays(vOldStartDate.Subtract(pOldSpanStartDate).Days)
            End If

            If vNewDateDate > pNewProjSpan.SpanEnd Then
                Dim vTimespanNewSpanEnd As TimeSpan = vNewDateDate.Subtract(pNewProjSpan.SpanEnd)
                Dim vAddDaysToCalender As Integer = vTimespanNewSpanEnd.Days + 30
                If vAddDaysToCalender > 0 Then
                    pNewProjSpan.AddDays(mProject, vAddDaysToCalender)
                    mProject.ProjChart.pbxCalendarRefresh()
                End If

            End If

            Dim vMoveToDay As cCalendarDay = pNewProjSpan.Day(vNewDateDate)

            ' Shift a day in the task if there is one
            If vMoveToDay Is Nothing = False Then

                ' A zero delta goes through UpdateStartSameDuration. That path skips the
                ' frozen, user-restricted and started-task checks, so the dates are still
                ' refreshed.
                If pSpanMoveDeltaDays > 0 Then
                    MoveToLaterStartSameDuration(vMoveToDay, pPasteTasks)
                ElseIf pSpanMoveDeltaDays < 0 Then
                    MoveToEarlierStartSameDuration(vMoveToDay, pPasteTasks)
                Else
                    ' 2/3/16 don't unfreeze the task - just want to update the dates
                    UpdateStartSameDuration(vMoveToDay, pPasteTasks)
                End If
            Else
                Debug.Print("Error - colTasks:MoveStart:  Move To Day is nothing")
            End If
        Else
            ' Worktime
            Dim vNewWorkDate As Date = Start
            If vNewWorkDate = pOldSpanStartDate Then
                vNewWorkDate = pNewSpanStartDate
            Else
                ' Work-time tasks keep their offset in working days, counted on the original
                ' span and replayed on the new span from the new start.
                Dim vWorkDaysDiff As Integer = CInt(WorkDurationDaysBetweenDates(pOriginalProjSpan, pOldSpanStartDate, vNewWorkDate) - 1)
                vNewWorkDate = pNewProjSpan.WorkDaysFromDate(mProject, mTaskCalendarZid, pNewSpanStartDate, vWorkDaysDiff)
            End If
            Dim vMoveToDay As cCalendarDay = pNewProjSpan.Day(vNewWorkDate)
            ' Move a day in the task if there is one
            If vMoveToDay Is Nothing = False Then

                If pSpanMoveDeltaDays > 0 Then
                    MoveToLaterStartSameDuration(vMoveToDay, pPasteTasks)
                ElseIf pSpanMoveDeltaDays < 0 Then
                    MoveToEarlierStartSameDuration(vMoveToDay, pPasteTasks)
                Else
                    ' 2/3/16 don't unfreeze the task
                    UpdateStartSameDuration(vMoveToDay, pPasteTasks)
                End If
            Else
                Debug.Print("Error - colTasks:MoveStart:  Move To Day is nothing")
            End If
        End If
    End Sub
    Public Function MoveToLaterStartSameDuration(ByVal pNewStartDay As cCalendarDay, Optional ByVal pPasteTasks As Boolean = False) As Boolean
        Dim vTaskStartDay As cCalendarDay
        Dim vTaskEndDay As cCalendarDay
        Dim vDuration As Int64

        ' Frozen or user-restricted tasks return False and keep their dates.
        If mFrozen Or mUserRestricted Then Return False

        ' This routine moves a task T days later keeping the duration the same
        ' If the Start Day is null then return
        If pNewStartDay Is Nothing Then Return False

        ' If the Start Dates of the old and the new are the same then simply return
        If pNewStartDay.DayDate = Start Then Exit Function

        ' Also needs to get the New End Date
        vDuration = Duration

        vTaskStartDay = GetNewStartDay(pNewStartDay)
        vTaskEndDay = GetNewEndDay(vTaskStartDay)

        ' If there are no changes then just return;
        If vTaskStartDay Is Nothing = False And vTaskEndDay Is Nothing = False Then

            ' An end before the start is clamped to the start day, so the task still moves.
            ' UpdateStartSameDuration rejects the same case instead.
            If vTaskEndDay < vTaskStartDay Then
                ' Debug Code
                Debug.Print("Invalid Move - Task:{0} Move From:{1}-{2}  To:{3}-{4}", mID, Start, Finish, vTaskStartDay.DayDate, vTaskEndDay.DayDate)
                vTaskEndDay = vTaskStartDay
            End If

            ' Set The New Start and Finish Dates
            Start = vTaskStartDay.DayDate
            mScheduledStart = Start

            ' 7/8/10 pass the proj calendar to the new end day routine

            If mScheduledFinish > Nothing AndAlso mScheduledFinish.TimeOfDay < New DateTime(863990000000).TimeOfDay Then _
               mScheduledFinish = mScheduledFinish.Date.Add(New DateTime(863990000000).TimeOfDay)

            Finish = vTaskEndDay.DayDate

            mScheduledFinish = Finish
            Return True
        Else
            Debug.Print("cTask:MoveToLaterStartSameDuration - Invalid start/end day")
            Return False
        End If

    End Function
    ''' <summary>
    ''' Refreshes the start and finish without checking frozen, user-restricted or started
    ''' state. When the computed end falls before the start, it returns False and leaves the
    ''' dates as they were.
    ''' </summary>
    Private Function UpdateStartSameDuration(ByVal pNewStartDay As cCalendarDay, Optional ByVal pPasteTasks As Boolean = False) As Boolean
        Dim vTaskStartDay As cCalendarDay
        Dim vTaskEndDay As cCalendarDay

        ' This routine simply updates the start day of the task when it is being restored from the database (the duration normally remains the same).
        ' If the Start Day is null then return
        If pNewStartDay Is Nothing Then Return False

        vTaskStartDay = GetNewStartDay(pNewStartDay)
        vTaskEndDay = GetNewEndDay(vTaskStartDay)

        ' If there are no changes then just return;
        If vTaskStartDay Is Nothing = False And vTaskEndDay Is Nothing = False Then

            If vTaskEndDay < vTaskStartDay Then
                ' Debug Code
                Debug.Print("Invalid Move - Task:{0} Move From:{1}-{2}  To:{3}-{4}", mID, Start, Finish, vTaskStartDay.DayDate, vTaskEndDay.DayDate)
                Return False
            End If


            ' Set The New Start and Finish Dates
            Start = vTaskStartDay.DayDate
            mScheduledStart = Start



            If mScheduledFinish > Nothing AndAlso mScheduledFinish.TimeOfDay < New DateTime(863990000000).TimeOfDay Then _
                mScheduledFinish = mScheduledFinish.Date.Add(New DateTime(863990000000).TimeOfDay)

            ' 7/8/10 pass the proj calendar to the new end day routine
            Finish = vTaskEndDay.DayDate

            mScheduledFinish = Finish
            Return True
        Else
            Debug.Print("cTask:MoveToLaterStartSameDuration - Invalid start/end day")
            Return False
        End If


    End Function
    ''' <summary>
    ''' Snaps only for WorkTime tasks or when the chart snaps to workdays. Otherwise the
    ''' requested day is returned as it is.
    ''' </summary>
    Public Function GetNewStartDay(ByVal pNewStartDay As cCalendarDay) As cCalendarDay
        Dim vDaysToChange As Integer
        Dim vNewStartDay As cCalendarDay
        Dim vTaskCalendarZid As Integer = mTaskCalendarZid
        If mDurationType = eDurationType.WorkTime Or mProject.PropertiesChart.ChartSnapsWorkdays Then

            ' Make sure the start is a workday;
            If pNewStartDay.Workday(vTaskCalendarZid) = False Then
                ' This needs mStartDay to be set. A target later than the current start rolls
                ' forward to the next workday. A target on or before it rolls back to the
                ' previous workday.
                vDaysToChange = (pNewStartDay.DayDate.Subtract(mStartDay.DayDate)).Days
                If vDaysToChange > 0 Then
                    vNewStartDay = mProject.ProjSpan.NextWorkDayFromDay(vTaskCalendarZid, pNewStartDay)
                    If vNewStartDay Is Nothing Then
                        vNewStartDay = mProject.ProjSpan.LastWorkDay
                    End If

                Else
                    vNewStartDay = mProject.ProjSpan.PrevWorkDayFromDay(vTaskCalendarZid, pNewStartDay)
                    If vNewStartDay Is Nothing Then
                        vNewStartDay = mProject.ProjSpan.FirstWorkDay
                    End If
                End If
                Return vNewStartDay
            Else
                Return pNewStartDay
            End If

        Else
            ' SpanTime / SpanVariable

            Return pNewStartDay
        End If

    End Function

    ''' <summary>
    ''' A milestone or a zero duration ends on the start day. A negative WorkTime duration is
    ''' logged and also ends on the start day. For non-WorkTime tasks pDuration is ignored and
    ''' the task's current calendar span is kept.
    ''' </summary>
    Private Function GetNewEndDayFromDuration(ByVal pStartFromDay As cCalendarDay, ByVal pDuration As Integer) As cCalendarDay
        Dim vEndDayDate As Date

        Dim vProjSpan As cProjectSpan = mProject.ProjSpan
        ' If end day is removed and start day exists
        ' then star day is end day

        'If the Start Day is null then return null.  The action should not have been called.
        If pStartFromDay Is Nothing Then Return Nothing

        'If Mileshtone then end day is start day
        If mMileStone = True Then Return pStartFromDay

        If pDuration = 0 Then Return pStartFromDay  ' Hmmm.  Prob an Error

        If mDurationType = eDurationType.WorkTime Then
            If pDuration < 0 Then
                Debug.Print("Invalid Work Duration: {0}  Task:{1}, Start:{2}, Finish:{3}", pDuration, mID, Start, Finish)
                Return pStartFromDay
            End If

            vEndDayDate = EndDateFromStartAndDuration(pStartFromDay.DayDate, pDuration)

        Else

            ' If the Duration is more than the display then extend the calendar display.
            ' It is possible that if the Duration was anything but eDurationType.WorkTime that the ProjSpan could call EndDateFromStartAndDuration
            Dim vTaskDurationSpan As Integer = CInt((Finish.Date - Start.Date).TotalDays + 1)

            vEndDayDate = pStartFromDay.DayDate.AddDays(vTaskDurationSpan - 1)

            ' The calendar is extended by the overshoot plus 30 days before Day() is called,
            ' so that the end day exists.
            If vEndDayDate > vProjSpan.SpanEnd Then

                Dim vTimespanNewSpanEnd As TimeSpan = vEndDayDate.Subtract(vProjSpan.SpanEnd)
                Dim vAddDaysToCalender As Integer = vTimespanNewSpanEnd.Days + 30
                If vAddDaysToCalender > 0 Then
                    vProjSpan.AddDays(mProject, vAddDaysToCalender)
                    mProject.ProjChart.pbxCalendarRefresh()
                End If

            End If
        End If
        Return vProjSpan.Day(vEndDayDate)

    End Function
    ''' <summary>
    ''' Computes the end day for the task's full duration, starting from pStartFromDay.
    ''' </summary>
    Public Function GetNewEndDay(ByVal pStartFromDay As cCalendarDay) As cCalendarDay
        Dim vEndDayDate As Date

        Dim vProjSpan As cProjectSpan
        Dim vDuration As Double
        ' If end day is removed and start day exists
        ' then star day is end day

        'If the Start Day is null then return null.  The action should not have been called.
        If pStartFromDay Is Nothing Then Return Nothing

        'If Mileshtone then end day is start day
        If mMileStone = True Then Return pStartFromDay

        If pStartFromDay Is Nothing Then Return Nothing

        vProjSpan = mProject.ProjSpan

        ' A positive mDuration is used as it stands. A zero or negative mDuration falls back
        ' to WorkDurationMinutes.
        If mDurationType = eDurationType.WorkTime Then
            If mDuration <= 0 Then
                vDuration = WorkDurationMinutes
            Else
                vDuration = mDuration
            End If

            ' A negative value is only logged and still passed on. Only exactly zero returns
            ' the start day.
            If vDuration < 0 Then
                Debug.Print("Invalid Work Duration: {0}  Task:{1}, Start:{2}, Finish:{3}", vDuration, mID, Start, Finish)

            End If
            If vDuration = 0 Then Return pStartFromDay  ' Hmmm.  Prob an Error
            vEndDayDate = EndDateFromStartAndDuration(pStartFromDay.DayDate, CLng(vDuration))

        Else

            ' If the Duration is more than the display then extend the calendar display.
            ' It is possible that if the Duration was anything but eDurationType.WorkTime that the ProjSpan could call EndDateFromStartAndDuration
            Dim vTaskDurationSpan As Integer = CInt((Finish.Date - Start.Date).TotalDays + 1)

            vEndDayDate = pStartFromDay.DayDate.AddDays(vTaskDurationSpan - 1)

            If vEndDayDate > vProjSpan.SpanEnd Then

                Dim vTimespanNewSpanEnd As TimeSpan = vEndDayDate.Subtract(vProjSpan.SpanEnd)
                Dim vAddDaysToCalender As Integer = vTimespanNewSpanEnd.Days + 30
                If vAddDaysToCalender > 0 Then
                    vProjSpan.AddDays(mProject, vAddDaysToCalender)
                    mProject.ProjChart.pbxCalendarRefresh()

                End If
            End If

        End If

        Return vProjSpan.Day(vEndDayDate)

    End Function

    ''' <summary>
    ''' Same as GetNewEndDay, but it uses the remaining duration, so partly done tasks finish
    ''' earlier.
    ''' </summary>
    Public Function GetNewEndDayForDurationRemaining(ByVal pStartFromDay As cCalendarDay) As cCalendarDay
        Dim vEndDayDate As Date

        Dim vProjSpan As cProjectSpan = mProject.ProjSpan
        Dim vDurationRemaining As Double
        ' If end day is removed and start day exists
        ' then star day is end day

        'If the Start Day is null then return null.  The action should not have been called.
        If pStartFromDay Is Nothing Then Return Nothing

        'If Mileshtone then end day is start day
        If mMileStone = True Then Return pStartFromDay

        vDurationRemaining = DurationRemainingMinutes

        ' A negative remaining duration is reset to zero on the task itself as well as
        ' locally. This branch does not take the zero early return.
        If vDurationRemaining < 0 Then
            vDurationRemaining = 0
            mDurationRemaining = 0
            Debug.Print("Invalid Work Duration: {0}  Task:{1}, Start:{2}, Finish:{3}", vDurationRemaining, mID, Start, Finish)
        ElseIf vDurationRemaining = 0 Then
            Return pStartFromDay  ' Hmmm.  Prob an Error
        End If
        If mDurationType = eDurationType.WorkTime Then
            vEndDayDate = EndDateFromStartAndDuration(pStartFromDay.DayDate, CLng(vDurationRemaining))
        Else

            ' If the Duration is more than the display then extend the calendar display.
            ' It is possible that if the Duration was anything but eDurationType.WorkTime that the ProjSpan could call EndDateFromStartAndDuration
            Dim vTaskDurationSpan As Integer = CInt((Finish.Date - Start.Date).TotalDays + 1)

            vEndDayDate = pStartFromDay.DayDate.AddDays(vTaskDurationSpan - 1)

            If vEndDayDate > vProjSpan.SpanEnd Then

                Dim vTimespanNewSpanEnd As TimeSpan = vEndDayDate.Subtract(vProjSpan.SpanEnd)
                Dim vAddDaysToCalender As Integer = vTimespanNewSpanEnd.Days + 30
                If vAddDaysToCalender > 0 Then
                    vProjSpan.AddDays(mProject, vAddDaysToCalender)
                    mProject.ProjChart.pbxCalendarRefresh()

                End If
            End If

        End If

        Return vProjSpan.Day(vEndDayDate)

    End Function

    ''' <summary>
    ''' Walks the predecessor graph recursively. Date.MaxValue in EarlyStart marks a task not
    ''' yet scheduled, so callers must reset EarlyStart before the walk. Root predecessors with
    ''' no predecessors of their own take their current Start and Finish as ES/EF and are added
    ''' to pScheduledTasks. The task pStartTaskID is always skipped.
    ''' </summary>
    Public Function SetEsEfForPredsWithNoPreds(ByVal pStartTaskID As Long, ByVal pScheduledTasks As colTasks) As Boolean
        ' Someone wants to drag the Start Date of a Task.  The whole task is moved forward or backward.
        ' There could be a conflict with non-completed predecessors so make sure the new start will NOT violate such a conflict.

        For Each lTask As cTask In mPredecessors.TaskList
            With lTask
                If .Predecessors.Count = 0 Then
                    If .ID = pStartTaskID Then Continue For
                    If .EarlyStart = Date.MaxValue Then
                        .EarlyStart = .Start
                        .EarlyFinish = .Finish
                        pScheduledTasks.Add(lTask, False)

                    End If
                Else
                    If .ID <> mID Then
                        If .ID <> pStartTaskID Then
                            ' The recursion only descends into predecessors still at MaxValue.
                            ' This stops repeat visits through shared predecessors.
                            If .EarlyStart = Date.MaxValue Then
                                lTask.SetEsEfForPredsWithNoPreds(pStartTaskID, pScheduledTasks)
                            End If
                        End If
                    End If

                End If
            End With
        Next lTask

        Return True
    End Function
    Private Sub SetEsEfToStartFinish()
        mEarlyStart = Start
        mEarlyFinish = Finish

    End Sub
    ''' <summary>
    ''' Early dates are based on the remaining duration, not the full duration. If either
    ''' snapped day is Nothing, the early dates are left unchanged.
    ''' </summary>
    Public Sub EsEfSet(ByVal pNewEarlyStartDay As cCalendarDay)
        ' If this call is made to set the Early Finish of a Task
        Dim vTaskStartDay As cCalendarDay
        Dim vTaskEndDay As cCalendarDay

        vTaskStartDay = GetNewStartDay(pNewEarlyStartDay)    ' The start and finish are 'Relaxed', not scheduled

        If mMileStone = True Then
            vTaskEndDay = vTaskStartDay
        Else
            vTaskEndDay = GetNewEndDayForDurationRemaining(vTaskStartDay)

        End If

        ' If there are no changes then Exit Function;
        If vTaskStartDay Is Nothing = False And vTaskEndDay Is Nothing = False Then
            ' Set The New Early Start and Early Finish Dates
            mEarlyStart = vTaskStartDay.DayDate
            mEarlyFinish = vTaskEndDay.DayDate
        End If
    End Sub
    ''' <summary>
    ''' pNewEarlyStartDay must not be Nothing. The critical early finish is placed just under a
    ''' full day past the last day. For example, with DurationDays = 3 and a start on day D, the
    ''' finish is late on day D+2. A milestone finishes late on its start day.
    ''' </summary>
    Public Sub CriticalEsEfSet(ByVal pNewEarlyStartDay As cCalendarDay)
        ' If this call is made to set the Early Finish of a Task
        Dim vEndDayDate As Date

        ' 3/29/10 Correct
        If mMileStone = True Then
            vEndDayDate = pNewEarlyStartDay.DayDate.AddDays(0.99999)
        Else
            vEndDayDate = pNewEarlyStartDay.DayDate.AddDays(DurationDays - 1.0 + 0.99999)  ' 10/19/12 DurationRemaining is NOT used in calculating the Critical Path. Its the OLD early Start.
        End If

        If IsDate(pNewEarlyStartDay.DayDate) And IsDate(vEndDayDate) Then
            mCriticalEarlyStart = pNewEarlyStartDay.DayDate
            mCriticalEarlyFinish = vEndDayDate
        End If

    End Sub
#End Region

#Region "Set Finish"

    ''' <summary>
    ''' Sets the late finish and derives the late start from the remaining duration. A milestone
    ''' or a completed task gets a late start on the late finish date.
    ''' </summary>
    Public Sub LsLfSet(ByVal pNewLateFinish As Date)
        Dim vLateStart As Date


        If Not IsDate(pNewLateFinish) Then Exit Sub

        ' If this call is made to set the Late Finish of a Task
        mLateFinish = pNewLateFinish
        If mMileStone = True Then
            mLateStart = (pNewLateFinish).Date
        Else
            If Completed = True Then
                vLateStart = (pNewLateFinish).Date
            Else
                vLateStart = StartDateFromEndDateAndDurationRemaining(pNewLateFinish)
            End If
            If IsDate(vLateStart) = True Then
                mLateStart = vLateStart
            End If
        End If
    End Sub
    ''' <summary>
    ''' A task with less than 2 remaining days starts late on its finish date. Otherwise the
    ''' late start is the finish date minus (remaining - 1) days. For example, 3 remaining days
    ''' and a finish on day 10 give a late start on day 8.
    ''' </summary>
    Public Sub CriticalLsLfSet(ByVal pNewLateFinish As Date)
        Dim vLateStart As Date


        If Not IsDate(pNewLateFinish) Then Exit Sub

        ' If this call is made to set the Late Finish of a Task

        mCriticalLateFinish = pNewLateFinish
        If mMileStone = True Then
            mCriticalLateStart = (pNewLateFinish).Date
        Else
            If Completed = True Then
                vLateStart = (pNewLateFinish).Date
            Else
                Dim vMovingRemainingDurationDays As Single = DurationRemainingDays
                If vMovingRemainingDurationDays < 2 Then
                    vLateStart = (pNewLateFinish).Date
                Else
                    vLateStart = (pNewLateFinish).Date.AddDays(-(vMovingRemainingDurationDays - 1))
                End If
            End If
            If IsDate(vLateStart) = True Then

                mCriticalLateStart = vLateStart
            End If
        End If
    End Sub
#End Region

#Region "Start Finish Date Support"

    ''' <summary>
    ''' For SpanTime tasks, SpanDurationDays is rounded by CInt, which rounds halves to even, so
    ''' 2.5 steps back 2 days.
    ''' </summary>
    Public Function StartDateFromEndDateAndDuration(ByVal pEndDate As Date) As Date

        ' Could be called by LsLfSet
        If mDurationType = eDurationType.SpanTime Then

            Return pEndDate.AddDays(CInt(SpanDurationDays * -1))

        Else
            Dim vWorkdurationDays As Integer = CInt(WorkDurationDays)
            ' One work day starts on the end date. N > 1 days steps back N-1 workdays, so 5
            ' days steps back 4. Zero or negative counts reach WorkDaysFromDate unchanged.
            If vWorkdurationDays = 1 Then
                Return pEndDate
            ElseIf vWorkdurationDays > 1 Then
                vWorkdurationDays = (vWorkdurationDays - 1) * -1
            End If
            Return mProject.ProjSpan.WorkDaysFromDate(mProject, mTaskCalendarZid, pEndDate, vWorkdurationDays)
        End If

    End Function

    Public Function StartDateFromEndDateAndDurationRemaining(ByVal pEndDate As Date) As Date

        ' Could be called by LsLfSet
        If mDurationType = eDurationType.SpanTime Then
            ' Unlike StartDateFromEndDateAndDuration, the remaining days are not rounded here.
            ' A fractional value also shifts the time of day.
            Return pEndDate.AddDays(DurationRemainingDays * -1)

        Else
            ' CInt rounds halves to even, so 2.5 remaining days is treated as 2.
            Dim vWorkdurationDaysRemaining As Integer = CInt(DurationRemainingDays)
            If vWorkdurationDaysRemaining = 1 Then
                Return pEndDate
            ElseIf vWorkdurationDaysRemaining > 1 Then
                vWorkdurationDaysRemaining = (vWorkdurationDaysRemaining - 1) * -1
            End If
            Return mProject.ProjSpan.WorkDaysFromDate(mProject, mTaskCalendarZid, pEndDate.Date, vWorkdurationDaysRemaining)

        End If

    End Function

    ''' <summary>
    ''' A zero duration returns pFromDate. SpanTime counts calendar days. Everything else counts
    ''' workdays on the task's calendar.
    ''' </summary>
    Public Function GetDateFromDateAndDuration(ByVal pFromDate As Date, ByVal pDuration As Integer) As Date

        If pDuration = 0 Then
            Return pFromDate
        Else

            If mDurationType = eDurationType.SpanTime Then

                Return pFromDate.AddDays(pDuration)

            Else
                Return mProject.ProjSpan.WorkDaysFromDate(mProject, mTaskCalendarZid, pFromDate, pDuration)
            End If
        End If

    End Function

    ''' <summary>
    ''' A positive lag pushes the date forward. A negative lag pulls it back by the lag's
    ''' magnitude. A zero lag returns PDate unchanged.
    ''' </summary>
    Public Function LagDate(ByVal PDate As Date, ByVal pLag As Long) As Date
        ' NOTE: Assumes the mCalendarFromPredecessor is already set

        If pLag > 0 Then
            '      Applies only to EF pf Pred Calendar
            Return DurationEndDate(PDate, pLag)

        ElseIf pLag < 0 Then
            Return WorkStartDateFromEndDateAndDuration(PDate, pLag * -1)

        Else
            Return PDate
        End If


    End Function

#End Region

End Class
