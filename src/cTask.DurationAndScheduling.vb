Partial Public Class cTask


#Region " **************************  PrivateMembers  ********************* "

#End Region

    Public ReadOnly Property SavedDurationMinutes() As Long
        Get
            Return (mSavedDuration)
        End Get
    End Property


    Public ReadOnly Property WorkDurationWorkWeeks() As Single
        Get
            Dim lWorkDaysPerWeek As Integer
            Dim lResult As Single

            lResult = 0

            ' A calendar with no work days per week gives 0 instead of dividing by zero. Example:
            ' 10 duration days over 5 work days per week gives 2.
            lWorkDaysPerWeek = mTaskCalendar.WorkDaysPerWeek
            If lWorkDaysPerWeek > 0 Then
                lResult = DurationDays / lWorkDaysPerWeek
            End If
            Return (lResult)

        End Get
    End Property

    Public ReadOnly Property WorkDurationWeeks5d() As Double
        ' Use Working Days excluding weekends
        Get
            Return (WorkDurationDays / 5)
        End Get
    End Property
    Public ReadOnly Property WorkDurationScheduledWeeks5d() As Double
        ' Use Working Days excluding weekends
        Get
            Return (WorkDurationWeeks5dBetweenDates(mScheduledStart, mScheduledFinish))
        End Get
    End Property
    Public ReadOnly Property WorkDurationActualWeeks5d() As Double
        ' Use Working Days excluding weekends
        Get
            If mActualFinish = Nothing Then
                ' With no actual finish, progress comes from the completed minutes. Example: 2400
                ' minutes at 480 work minutes per day is 5 days, or 1 week.
                Return (CDbl(mDurationComplete) / CDbl(MainModule.conWorkMinutesPerDay) / 5)
            Else
                Return (WorkDurationWeeks5dBetweenDates(mActualStart, mActualFinish))
            End If
        End Get
    End Property
    Public ReadOnly Property WorkDurationWeeks5dBetweenDates(ByVal pStart As Date, ByVal pFinish As Date) As Double
        Get
            Return (mProject.ProjSpan.WorkDaysBetweenDates(mTaskCalendarZid, pStart, pFinish, 0) / 5)
        End Get
    End Property

    Public ReadOnly Property WorkDurationWeeks7d() As Double
        ' Use Working Days including weekends
        Get
            Return (WorkDurationDays / 7)
        End Get
    End Property
    Public ReadOnly Property WorkDurationScheduledWeeks7d() As Double
        Get
            Return (WorkDurationWeeks7dBetweenDates(mScheduledStart, mScheduledFinish))
        End Get
    End Property
    Public ReadOnly Property WorkDurationActualWeeks7d() As Double
        Get
            If mActualFinish = Nothing Then
                Return (CDbl(mDurationComplete) / CDbl(MainModule.conWorkMinutesPerDay) / 7)
            Else
                Return (WorkDurationWeeks7dBetweenDates(mActualStart, mActualFinish))
            End If
        End Get
    End Property
    Public ReadOnly Property WorkDurationWeeks7dBetweenDates(ByVal pStart As Date, ByVal pFinish As Date) As Double
        Get
            Return (mProject.ProjSpan.WorkDaysBetweenDates(mTaskCalendarZid, pStart, pFinish, 0) / 7)
        End Get
    End Property


    Public ReadOnly Property WorkDurationMonths() As Double
        ' Use Working Days including weekends and holidays
        Get
            Return (WorkDurationDays / 30)
        End Get
    End Property
    Public ReadOnly Property WorkDurationScheduledMonths() As Double
        Get
            Return (WorkDurationMonthsBetweenDates(mScheduledStart, mScheduledFinish))
        End Get
    End Property
    Public ReadOnly Property WorkDurationActualMonths() As Double
        Get
            If mActualFinish = Nothing Then
                Return (CDbl(mDurationComplete) / CDbl(MainModule.conWorkMinutesPerDay) / 30)
            Else
                Return (WorkDurationMonthsBetweenDates(mActualStart, mActualFinish))
            End If
        End Get
    End Property
    Public ReadOnly Property WorkDurationMonthsBetweenDates(ByVal pStart As Date, ByVal pFinish As Date) As Double
        Get
            Return (mProject.ProjSpan.WorkDaysBetweenDates(mTaskCalendarZid, pStart, pFinish, 0) / 30)
        End Get
    End Property


    Public ReadOnly Property WorkDurationYears() As Double
        ' Use Working Days including weekends and holidays
        Get
            Return (WorkDurationDays / 365)
        End Get
    End Property
    Public ReadOnly Property WorkDurationScheduledYears() As Double
        Get
            Return (WorkDurationYearsBetweenDates(mScheduledStart, mScheduledFinish))
        End Get
    End Property
    Public ReadOnly Property WorkDurationActualYears() As Double
        Get
            If mActualFinish = Nothing Then
                Return (CDbl(mDurationComplete) / CDbl(MainModule.conWorkMinutesPerDay) / 365)
            Else
                Return (WorkDurationYearsBetweenDates(mActualStart, mActualFinish))
            End If
        End Get
    End Property
    Public ReadOnly Property WorkDurationYearsBetweenDates(ByVal pStart As Date, ByVal pFinish As Date) As Double
        Get
            Return (mProject.ProjSpan.WorkDaysBetweenDates(mTaskCalendarZid, pStart, pFinish, 0) / 365)
        End Get
    End Property


    Public Sub SaveDuration()
        ' Snapshot of the current work minutes, read back through SavedDurationMinutes.
        mSavedDuration = Me.WorkDurationMinutes
    End Sub

    Public Sub ResetEndDayFromDuration()
        Dim lNewFinish As cCalendarDay
        ' A task with an actual finish keeps its finish. If no new end day is found, the finish is
        ' left unchanged.
        If mActualFinish <> Date.MinValue Then Exit Sub 'We don't reset the finish date if task is complete
        lNewFinish = Me.GetNewEndDayFromDuration(mStartDay, mDuration)
        If Not lNewFinish Is Nothing Then Me.FinishDay = lNewFinish
    End Sub

    Public Property Duration() As Long
        Get

            On Error GoTo ErrHandler

            Dim lResult As Long
            Dim lDay As cCalendarDay
            Dim lEndDay, lWorkDay As Date

            ' This getter also repairs data: when the finish date falls before the start, an
            ' actual or scheduled finish earlier than its start is moved to the start day. So
            ' reading Duration can change mActualFinish, mScheduledFinish and mDuration.
            If Me.Finish.Date < Me.Start.Date Then
                If mActualFinish <> Date.MinValue AndAlso mActualFinish < mActualStart Then
                    Me.mActualFinish = Me.mActualStart
                    ' The repaired finish is pushed to 23:59:59 so it covers the whole start day,
                    ' the same end-of-day rule used for the early, enforced and critical finishes
                    ' below.
                    If mActualFinish.TimeOfDay < #11:59:59 PM#.TimeOfDay Then Me.mActualFinish = Me.mActualFinish.Date.Add(#11:59:59 PM#.TimeOfDay)
                    If MainModule.DebugLevel1 > 0 Then LogMessage(MainModule.LogFileName, "Task:" & mID.ToString & "  Invalid Actual Finish Date, Reset to Task Start")
                End If
                If mScheduledFinish < mScheduledStart Then
                    Me.mScheduledFinish = Me.mScheduledStart
                    If mScheduledFinish.TimeOfDay < #11:59:59 PM#.TimeOfDay Then Me.mScheduledFinish = Me.mScheduledFinish.Date.Add(#11:59:59 PM#.TimeOfDay)
                    If MainModule.DebugLevel1 > 0 Then LogMessage(MainModule.LogFileName, "Task:" & mID.ToString & "  Invalid Finish Date, Reset to Task Start")
                End If
            End If

            lEndDay = Me.Finish.Date

            ' Work time counts only the working minutes of the task calendar, walking day by day
            ' from the start date to the finish date, both included. Example: a Monday-to-Tuesday
            ' task whose two work days have 480 minutes each gives 960.
            If Me.DurationType = eDurationType.WorkTime Then
                lDay = mProject.ProjSpan.Item(Me.Start.Date)
                ' A start date outside the project span gives 0 rather than an error.
                If lDay Is Nothing Then Return (0) 'Avoid this error
                While lDay.DayDate <> lEndDay
                    If lDay.Workday(mTaskCalendarZid) Then lResult = lResult + lDay.MinutesWorking(mTaskCalendarZid)
                    lDay = mProject.ProjSpan.NextDayFromDay(lDay)
                    If lDay Is Nothing Then Exit While 'Avoid this error
                End While
                ' If the walk ran past the end of the span, lDay is Nothing, and the finish day's
                ' minutes are not added.
                If Not (lDay Is Nothing) Then
                    ' "If ... Then" was added because this block was crashing the json2gp conversion.
                    If lDay.Workday(mTaskCalendarZid) Then lResult = lResult + lDay.MinutesWorking(mTaskCalendarZid)
                End If
                ' The computed value replaces the stored duration on every read, so a value set
                ' through the setter lasts only until the next Get.
                mDuration = lResult
            Else
                ' Elapsed time counts every calendar day, both ends included. Example: Monday to
                ' Wednesday is a 2-day span, so the result is 3 * conMinutesPerDay.
                lWorkDay = Me.Finish.Date
                Dim lDaySpan As Double = lWorkDay.Subtract(Me.Start.Date).TotalDays
                lResult = CLng((lDaySpan + 1) * MainModule.conMinutesPerDay)
                mDuration = lResult
            End If

            Return (lResult)

' On any error the minutes summed so far are returned, not zero.
ErrHandler:
            Debug.Print("cProjectTask:Duration - " & Err.Description)
            Err.Clear()

            Return lResult
        End Get

        Set(ByVal Value As Long)
            mDuration = Value
        End Set
    End Property

    Public Property DurationFormat() As Integer
        Get
            Return (mDurationFormat)
        End Get
        Set(ByVal Value As Integer)
            mDurationFormat = Value
        End Set
    End Property

    Public Property DurationComplete() As Long
        Get
            Return (mDurationComplete)
        End Get
        Set(ByVal Value As Long)
            mDurationComplete = Value
            ' Remaining is kept in step with complete: remaining = duration - complete.
            mDurationRemaining = mDuration - mDurationComplete
        End Set
    End Property

    Public ReadOnly Property DurationCompleteDays() As Single
        Get
            ' Once complete reaches the duration, the result is capped at the full duration in
            ' work days, whatever the duration type.
            If mDurationComplete >= mDuration Then 'task is complete
                Return CSng(mDuration / MainModule.conWorkMinutesPerDay)
            ElseIf mDurationType = eDurationType.WorkTime Then
                Return CSng(mDurationComplete) / MainModule.conWorkMinutesPerDay
            Else
                Return CSng(mDurationComplete) / MainModule.conMinutesPerDay
            End If
        End Get
    End Property

    Public Property DurationRemainingMinutes() As Long
        Get
            ' Changed to use work duration

            Dim lActualDuration As Double

            lActualDuration = Me.WorkDurationActualMinutes
            ' Each read recomputes remaining from the actual work minutes and overwrites the
            ' stored value.
            mDurationRemaining = mDuration - lActualDuration

            Return (mDurationRemaining)

        End Get
        Set(ByVal Value As Long)
            mDurationRemaining = Value
            ' Setting remaining updates complete the same way: complete = duration - remaining.
            mDurationComplete = (mDuration - mDurationRemaining)
        End Set
    End Property


    Public ReadOnly Property DurationRemainingDays() As Single
        Get
            If mDurationType = eDurationType.WorkTime Then
                ' There is no cap here, so a task that has completed more than its duration gives
                ' a negative result.
                Return CSng(mDuration - mDurationComplete) / MainModule.conWorkMinutesPerDay
            Else
                Return CSng(mDuration - mDurationComplete) / MainModule.conMinutesPerDay
            End If
        End Get
    End Property
    Public ReadOnly Property DurationRemainingWorkDays() As Single
        Get
            Return CSng(mDuration - mDurationComplete) / MainModule.conWorkMinutesPerDay
        End Get
    End Property

    Public ReadOnly Property DurationRemainingSpanDays() As Single
        Get
            Return CSng(mDuration - mDurationComplete) / MainModule.conMinutesPerDay
        End Get
    End Property

    Public ReadOnly Property TaskCalendarZid() As Integer
        Get
            Return mTaskCalendarZid
        End Get

    End Property

    Public Property TaskCalendar() As cCalendar
        Get
            Return mTaskCalendar
        End Get

        Set(ByVal Value As cCalendar)
            mTaskCalendar = Value

            If mTaskCalendar IsNot Nothing Then
                ' Calendar IDs start at 1 and the zero-based index is ID - 1. With no calendar the
                ' index is 0, the same one a calendar with ID 1 gets.
                mTaskCalendarZid = mTaskCalendar.ID - 1
            Else
                mTaskCalendarZid = 0
            End If

        End Set

    End Property

    '** Used as part of Early Start calculation, If started use Actual Start
    Public Sub EarlyStartZero()
        ' A started task is pinned to its actual start. A task not yet started is reset to
        ' Date.MinValue, which marks it for SetEarliestStart to work out again.
        If mActualStart <> Nothing Then
            mEarlyStart = mActualStart
            If mActualFinish <> Nothing Then
                mEarlyFinish = mActualFinish
            Else
                mEarlyFinish = Me.DurationEndDate(mEarlyStart, mDuration)
            End If
        Else
            mEarlyStart = Nothing
            mEarlyFinish = Nothing
        End If
    End Sub

    '** Used as part of Late Start calculation, If started use Actual Start
    Public Sub LateStartZero()
        If mActualStart <> Nothing Then
            mLateStart = mActualStart
            If mActualFinish <> Nothing Then
                mLateFinish = mActualFinish
            Else
                mLateFinish = Me.DurationEndDate(mLateStart, mDuration)
            End If
        Else
            mLateStart = Nothing
            mLateFinish = Nothing
        End If
    End Sub

    ' '*** If task has predecessors, Early Start = predecessors Early Start else Early Start = Project Start
    Public Function SetEarliestStart() As Date

        Dim lEs As Date
        Dim lTask As cTask
        Dim lRelationship As cRelationship

        If mPredecessors Is Nothing Then
            'If the task has no predessors then the early start is the project start.
            mEarlyStart = mProject.ProjSpan.SpanStart
            mEarlyFinish = Me.DurationEndDate(mEarlyStart, mDuration)
        ElseIf mPredecessors.Count = 0 Then
            mEarlyStart = mProject.ProjSpan.SpanStart
            If mDuration = 0 And mMileStone = True Then
                mEarlyFinish = mEarlyStart
            ElseIf mDuration = 0 Then
                Debug.Print("cProjectTask:SetEarliestStart - 0 Duration")
            Else
                mEarlyFinish = Me.DurationEndDate(mEarlyStart, mDuration)
            End If

        Else
            ' The early start begins at the project span start and is only ever raised to the
            ' latest SuccessorEarlyStart among the links.
            mEarlyStart = mProject.ProjSpan.SpanStart

            For Each lTask In mPredecessors.TaskList

                ' A predecessor whose early start is still Date.MinValue, as cleared by
                ' EarlyStartZero, is worked out first, so the forward pass can start from any
                ' task.
                If lTask.EarlyStart = Nothing Then
                    If lTask.SetEarliestStart = Nothing Then
                        ' Exit Function returns Date.MinValue, and a caller that finds its own
                        ' predecessor returning that value stops in the same way.
                        Exit Function
                    End If
                End If

                'Get this relationship for the between task
                lRelationship = Me.GetPredecessorRelationship(lTask)
                lEs = lRelationship.SuccessorEarlyStart

                ' The early finish is recomputed only when a predecessor raises the start. If none
                ' does, mEarlyFinish keeps its earlier value.
                If lEs > mEarlyStart Then
                    mEarlyStart = lEs
                    ' A zero-duration milestone finishes on its start. A zero-duration task that
                    ' is not a milestone keeps its previous early finish.
                    If mDuration = 0 And mMileStone = True Then
                        mEarlyFinish = mEarlyStart
                    ElseIf mDuration = 0 Then
                        Debug.Print("cProjectTask:SetEarliestStart - 0 Duration")
                    Else
                        mEarlyFinish = Me.DurationEndDate(mEarlyStart, mDuration)
                    End If
                End If

            Next

        End If

        Return (mEarlyStart)

    End Function

    Public Function GetPredecessorRelationship(ByVal pPredTask As cTask) As cRelationship
        ' Returns only the single relationship that the collection looks up by predecessor ID.
        Return (mTaskRelationships.ItemByPredTaskID(pPredTask.ID))
    End Function

    Public Function GetPredecessorRelationships(ByVal pPredTaskID As Long) As colRelationships
        Dim lRelationships As New colRelationships(mProject)

        ' Every link to the given predecessor is returned, so several links between the same pair
        ' are kept. The list is new and is empty when there are none.
        For Each lRelationship As cRelationship In mTaskRelationships.RelationsList
            If lRelationship.PredecessorID = pPredTaskID Then
                lRelationships.Add(lRelationship)
            End If
        Next
        Return lRelationships
    End Function

    Public Function GetSuccessorRelationships(ByVal pSuccTaskID As Long) As colRelationships
        Dim lRelationships As New colRelationships(mProject)

        For Each lRelationship As cRelationship In mTaskRelationships.RelationsList
            If lRelationship.SuccessorID = pSuccTaskID Then
                lRelationships.Add(lRelationship)
            End If
        Next
        Return lRelationships
    End Function

    Public Function GetSuccessorRelationship(ByVal pSuccTask As cTask) As cRelationship
        Return (mTaskRelationships.ItemBySuccTaskID(pSuccTask.ID))
    End Function

    '** Used as part of Early & Late Start calculations
    Public Sub EarlyLateZero()
        Me.EarlyStartZero()
        Me.LateStartZero()
    End Sub

    '** *** Used as part of Late Start calculation
    Public Sub SetLsLfFromLFpOrSucc(ByVal pLFp As Date)
        Dim lPrelimLF As Date
        Dim lPrelimLS As Date
        Dim lNextDate As Date
        Dim lRelationship As cRelationship
        Dim lSuccessor As cTask
        Dim lDuration As Single

        Try

            'Get the remaining duration for the task
            lDuration = Me.DurationRemainingDays

            '** The task is completed
            If Me.Completed Then
                ' A completed task takes the bound as its late finish and that date, at midnight,
                ' as its late start, with no successor checks.
                mLateFinish = pLFp
                mLateStart = mLateFinish.Date
            Else

                '** Calc the prelim latest start
                If pLFp < Date.MaxValue Then
                    ' Despite its name, lPrelimLF holds the candidate late start and lPrelimLS the
                    ' finish. Example: with pLFp on the 10th and 3 remaining days, the start
                    ' candidate is 2 duration days before the 10th. Date.MaxValue means no finish
                    ' bound.
                    lPrelimLF = GetDateFromDateAndDuration(pLFp.Date, CInt(-(lDuration - 1)))
                    lPrelimLS = Date.MaxValue
                Else
                    lPrelimLF = Date.MaxValue
                End If

                '** If we evaluated LS and LF, i.e. start-to-start or finish-to-finish, then first need to check predecessor's successors
                For Each lSuccessor In mSuccessors.TaskList

                    ' Successors whose late start is still Date.MaxValue have not been worked out
                    ' yet and place no limit.
                    If lSuccessor.LateStart < Date.MaxValue Then

                        For Each lRelationship In mTaskRelationships.RelationsList
                            'Get the relationship between this task and its successor
                            If lRelationship.Successor.ID = lSuccessor.ID Then
                                If lRelationship.RelationShipType = eRelationType.StartToFinish Then
                                    'Calculate based upon the predecessors successors late finish, 
                                    'Incorrect method previously used (Me.LateFinish by itself.)
                                    lNextDate = Me.NextDateFromDate(lSuccessor.LateFinish)
                                    lPrelimLS = GetDateFromDateAndDuration(lNextDate, -lRelationship.LagDays)
                                ElseIf (lRelationship.RelationShipType = eRelationType.StartToStart) Then
                                    ' Handle case of predecessor has started
                                    If lRelationship.Predecessor.Started Then
                                        ' When the predecessor has started, the lag is reduced by
                                        ' the days this task has already completed. Example: lag 5
                                        ' with 2 days done gives a start 3 days before the
                                        ' successor's late start. Lag 2 with 4 days done gives the
                                        ' successor's late start itself.
                                        Dim lSpan, lRemaining, lLagToSpanDiff As Integer
                                        lSpan = Me.DurationCompleteDays
                                        lRemaining = lRelationship.LagDays
                                        lLagToSpanDiff = lRemaining - lSpan
                                        If lLagToSpanDiff > 0 Then
                                            lPrelimLS = lSuccessor.GetDateFromDateAndDuration(lSuccessor.LateStart, -lLagToSpanDiff)
                                        Else
                                            lPrelimLS = lSuccessor.LateStart
                                        End If
                                    Else
                                        lPrelimLS = GetDateFromDateAndDuration(lSuccessor.LateStart, -lRelationship.LagDays)
                                    End If
                                Else
                                    ' Links that are neither start-to-finish nor start-to-start do
                                    ' not limit the late start.
                                    lPrelimLS = Date.MaxValue 'Set this to MaxDate so that it doesn't get selected
                                End If

                                '** If the preliminary start is earlier than the starting time then use the starting time as
                                'the startline varlible.
                                If lPrelimLS < lPrelimLF Then
                                    ' Keeps the earliest start over all successor links.
                                    lPrelimLF = lPrelimLS
                                End If

                            End If
                        Next
                    End If

                Next

                '** Must be a start-to-start relationship so calculate based on Starting time.

                '** Calc the prelim earliest finish
                lPrelimLS = GetDateFromDateAndDuration(lPrelimLF, CInt(lDuration - 1))

                '** Test to see if the late finish is later than the prelim late finish.  If it is then use the late finish
                'but if the late finish is earlier then use the late finish for the late start.
                If lPrelimLS < pLFp Then
                    ' The late finish is the earlier of start plus (remaining days - 1) and the
                    ' bound passed in.
                    mLateFinish = lPrelimLS
                Else
                    mLateFinish = pLFp
                End If

                '** Set the late start value
                mLateStart = lPrelimLF

            End If

        Catch ex As Exception
            ' Errors are logged and swallowed, so the late dates keep whatever was assigned before
            ' the failure.
            Debug.Print("Error--SetLsLfFromLFpOrSucc for Task:{0}  LS:{1}  LF:{2}: {3}", mID, mLateStart, mLateFinish, ex.Message)
        End Try

    End Sub

    Public Sub CriticalSetLsLfFromLFpOrSucc(ByVal pLFp As Date)
        Dim lPrelimLF As Date
        Dim lCriticalLateStart As Date
        Dim lNextDate As Date
        Dim lRelationship As cRelationship
        Dim lSuccessor As cTask
        Dim lDuration As Single

        '*-----------------------------------------------------------------
        '**If the current Task is complete then the Late FInish depends upon the Late start of the sucessor tasks.
        '**If the current Task is NOT complete then the Probable Late Finish depends upon the Late Start of the 
        'successor tasks but the probable late finish depends on the passed pLFp.

        '*-----------------------------------------------------------------
        '* Preliminary Late Finish is calculated
        'Get the remaining duration for the task
        lDuration = Me.DurationRemainingDays
        '* Calc the prelim latest Start
        If pLFp < Date.MaxValue Then
            ' Unlike SetLsLfFromLFpOrSucc, this steps plain calendar days with AddDays and does
            ' not skip non-work days. A fractional remaining duration shifts the time of day,
            ' which is why the start is cut back to .Date below.
            lPrelimLF = pLFp.Date.AddDays(-(lDuration - 1))
        Else
            lPrelimLF = Date.MaxValue
        End If

        '* If we evaluated LS and LF, i.e. start-to-start or finish-to-finish, then first need to check predecessor's successors
        For Each lSuccessor In mSuccessors.TaskList
            For Each lRelationship In mTaskRelationships.RelationsList
                'Get the relationship between this task and its successor
                If lRelationship.Successor.ID = lSuccessor.ID Then
                    If lRelationship.RelationShipType = eRelationType.StartToFinish Then
                        'Calculate base upon the predecessors successors late finish, 
                        'Incorrect method previously used (Me.LateFinish by itself.)

                        lNextDate = lSuccessor.CriticalLateFinish.Date.AddDays(1)
                        ' Example: a successor critical late finish on the 10th with lag 2 gives
                        ' the 9th, that is, the 11th minus 2.
                        lCriticalLateStart = lNextDate.AddDays(-lRelationship.LagDays)

                    ElseIf (lRelationship.RelationShipType = eRelationType.StartToStart) Then
                        lCriticalLateStart = lSuccessor.CriticalLateStart.AddDays(-lRelationship.LagDays)
                    Else
                        lCriticalLateStart = Date.MaxValue 'Set this to MaxDate so that it doesn't get selected
                    End If

                    '** If the preliminary start is earlier than the starting time then use the starting time as
                    'the startline varlible.
                    If lCriticalLateStart < lPrelimLF Then
                        lPrelimLF = lCriticalLateStart
                    End If

                End If
            Next
        Next
        '* Must be a start-to-start relationship so calculate based on Starting time.

        '* Calc the prelim earliest finish
        If lPrelimLF < Date.MaxValue Then
            lCriticalLateStart = lPrelimLF.AddDays(lDuration - 1)
        Else
            lCriticalLateStart = Date.MaxValue
        End If
        ' The finish is padded to 23:59:59, so a finish on the same day as pLFp compares equal to
        ' an end-of-day bound and does not win over it.
        If lCriticalLateStart.TimeOfDay < #11:59:59 PM#.TimeOfDay Then lCriticalLateStart = lCriticalLateStart.Date.Add(#11:59:59 PM#.TimeOfDay)

        '* Test to see if the late finish is later than the prelim late finish.  If it is then use the late finish
        'but if the late finish is earlier then use the late finish for the late start.
        If lCriticalLateStart < pLFp Then
            mCriticalLateFinish = lCriticalLateStart
        Else
            mCriticalLateFinish = pLFp
        End If

        '* Set the late start value
        If Me.Completed Then
            ' A completed task's critical late start is its critical late finish day.
            mCriticalLateStart = mCriticalLateFinish.Date
        Else
            mCriticalLateStart = lPrelimLF.Date
        End If

    End Sub

    Public Sub SetEnforcedStartFinishFromEnforcedStartPrelimOrPred(ByVal pEnforcedStartPrelim As Date)
        Dim lEndDay As Date
        Dim lRelationship As cRelationship
        Dim lPredTask As cTask
        Dim lPredID As Long
        Dim lEndZeroDate As Date
        Dim lDuration As Single
        Dim lStartDay As Date
        Dim lTmpID As Integer
        Dim lPredDurationRemainingDays As Integer
        Dim lPrecCompDays As Integer
        Dim lLag As Integer
        Dim lWork As Integer

        '*-----------------------------------------------------------------
        '* Task is of Critical Path Type (Work/Resource Level Critical Path) (Enforced Schedule)
        '*-----------------------------------------------------------------
        'Get the remaining duration for the task
        ' Reading Duration first stores the duration of the task's span under its present
        ' duration type (a type change or a new span leaves the stored one behind).
        Dim lSpanDuration As Long = Duration
        lDuration = Me.DurationRemainingDays

        '** Calc the prelim latest start date
        If pEnforcedStartPrelim > Nothing Then
            If lDuration > 0 Then
                ' lEndDay is the finish candidate, start plus (remaining days - 1). A prelim equal
                ' to Date.MinValue leaves the finish unset until a predecessor supplies one.
                lEndDay = Me.GetDateFromDateAndDuration(pEnforcedStartPrelim, CInt(lDuration - 1))
            Else
                lEndDay = pEnforcedStartPrelim
            End If
        Else
            lEndDay = Nothing
        End If

        '** Loop through each predecessor and calculate a start date
        For Each lPredTask In mPredecessors.TaskList
            lPredID = lPredTask.ID

            For Each lRelationship In mTaskRelationships.RelationsList
                If lRelationship.Predecessor.ID = lPredID Then
                    ' These Integer assignments round the Single day counts to whole days, with .5
                    ' going to the even number.
                    lPrecCompDays = lPredTask.DurationCompleteDays
                    lPredDurationRemainingDays = lPredTask.DurationRemainingDays
                    lLag = lRelationship.LagDays

                    If lRelationship.RelationShipType = eRelationType.StartToFinish Then 'MSP Finish = Successor Finish + Lag

                        If lPredTask.Started Then
                            lTmpID = lLag - lPrecCompDays
                            ' For a predecessor that has started, the lag counts from the work day
                            ' before its start, less the days it has completed. When those days
                            ' already cover the lag, the task may finish on that work day.
                            lStartDay = mProject.ProjSpan.PrevWorkDayFromDate(mTaskCalendarZid, lPredTask.Start).DayDate
                            If lTmpID > 0 Then
                                lEndZeroDate = Me.GetDateFromDateAndDuration(lStartDay, lTmpID)
                            Else
                                lEndZeroDate = lStartDay
                            End If
                        Else
                            lEndZeroDate = Me.GetDateFromDateAndDuration(lPredTask.Start, lLag - 1)
                        End If

                    ElseIf lRelationship.RelationShipType = eRelationType.FinishToFinish Then 'MSP FinishToFinish uses FinishDay + Lag
                        ' A negative finish-to-finish lag cannot reach back further than the
                        ' predecessor's remaining days. Example: lag -5 with 3 days remaining
                        ' gives -3, and lag -2 with 3 days remaining gives -2.
                        If lLag < 0 Then
                            If lPredDurationRemainingDays < -lLag Then
                                lWork = -lPredDurationRemainingDays
                            Else
                                lWork = lLag
                            End If
                        Else
                            lWork = lLag
                        End If
                        lEndZeroDate = Me.GetDateFromDateAndDuration(lPredTask.Finish, lWork)
                    Else : lEndZeroDate = Nothing
                    End If

                    ' The latest finish across all predecessor links wins. Link types without a
                    ' rule yield Date.MinValue and never win.
                    If lEndZeroDate > lEndDay Then lEndDay = lEndZeroDate
                End If

            Next
        Next

        '** Get the Start date
        If lEndDay = pEnforcedStartPrelim Then
            ' When the finish still equals the prelim start, that date is the start. Otherwise the
            ' start is stepped back by (remaining days - 1) from the finish.
            lEndZeroDate = lEndDay
        Else
            lEndZeroDate = Me.GetDateFromDateAndDuration(lEndDay, CInt(-(lDuration - 1)))

        End If

        'Result is from the early start prelim is with no predecessors.
        ' If the early start prelim without predecessors is later so use the early start prelim.
        If lEndZeroDate > pEnforcedStartPrelim Then
            ' The start is never earlier than the prelim passed in.
            mEnforcedEarlyStart = lEndZeroDate
        Else
            mEnforcedEarlyStart = pEnforcedStartPrelim
        End If

        If Me.Completed Then
            ' A completed task gets a finish equal to its start.
            mEnforcedEarlyFinish = mEnforcedEarlyStart
        Else
            mEnforcedEarlyFinish = lEndDay
        End If

        If mEnforcedEarlyFinish.TimeOfDay < #11:59:59 PM#.TimeOfDay Then mEnforcedEarlyFinish = mEnforcedEarlyFinish.Date.Add(#11:59:59 PM#.TimeOfDay)

        If DebugCriticalPath = True Then CriticalPathLogMessage(CriticalPathLogFileName, "-----SetEsEfFromESpOrPred for Task:" & mID.ToString & "   ES:" & mEnforcedEarlyStart.ToShortDateString & "   EF:" & mEnforcedEarlyFinish.ToShortDateString)

    End Sub

    Public Sub MoveTaskDownToFreeRowIfOverlapping()
        Dim lRow As cChartRow

        ' mChartRow is read before the frozen check, so it must be set even for frozen tasks.
        ' Frozen tasks never move.
        Dim lCurRowNumber As Integer = mChartRow.ChartRowNumber
        If Not mFrozen Then
            If mChartRow.DateOverlapOnRowForTask(Me) Then
                ' The search for a free row is given the current row number as its starting point.
                lRow = mProject.ChartRows.ChartRowWithNoDateOverlapForTask(Me, lCurRowNumber)
                ' When no existing row is free, one row is appended and the task moves to it, so
                ' an overlapping task always ends on a row.
                If lRow Is Nothing Then
                    mProject.ChartRows.AddRows(1)
                    lRow = mProject.ChartRows.LastRow
                End If
                If Not (lRow Is Nothing) Then MoveToNewRow(lRow)
            End If
        End If

    End Sub

    Public Sub SetEsEfFromESpOrPred(ByVal pESp As Date)
        Dim lEndDay As Date
        Dim lRelationship As cRelationship
        Dim lPredTask As cTask
        Dim lPredID As Long
        Dim lEndZeroDate As Date
        Dim lDuration As Single
        Dim lStartDay As Date
        Dim lTmpID As Integer
        Dim lPredDurationRemainingDays As Integer
        Dim lPrecCompDays As Integer
        Dim lLag As Integer

        'Get the remaining duration for the task
        lDuration = Me.DurationRemainingDays

        '** Calc the prelim latest start
        If pESp > Nothing Then
            If lDuration > 0 Then
                ' Same forward pass as the enforced version, but it reads the predecessors' early
                ' dates, so those must be computed first.
                lEndDay = Me.GetDateFromDateAndDuration(pESp, CInt(lDuration - 1))
            Else
                lEndDay = pESp
            End If
        Else
            lEndDay = Nothing
        End If

        '** Loop through each predecessor and calculate a start date
        For Each lPredTask In mPredecessors.TaskList
            lPredID = lPredTask.ID

            For Each lRelationship In mTaskRelationships.RelationsList
                If lRelationship.Predecessor.ID = lPredID Then
                    lLag = lRelationship.LagDays

                    If lRelationship.RelationShipType = eRelationType.StartToFinish Then

                        If lPredTask.Started Then
                            lPrecCompDays = lPredTask.DurationCompleteDays
                            lPredDurationRemainingDays = lPredTask.DurationRemainingDays
                            lTmpID = lLag - lPrecCompDays
                            ' The anchor is the work day before the predecessor's early start on
                            ' this task's calendar, less the days it has already completed.
                            lStartDay = mProject.ProjSpan.PrevWorkDayFromDate(mTaskCalendarZid, lPredTask.EarlyStart).DayDate
                            If lTmpID > 0 Then
                                lEndZeroDate = Me.GetDateFromDateAndDuration(lStartDay, lTmpID)
                            Else
                                lEndZeroDate = lStartDay
                            End If
                        Else
                            lEndZeroDate = Me.GetDateFromDateAndDuration(lPredTask.EarlyStart, lLag - 1)
                        End If
                    ElseIf lRelationship.RelationShipType = eRelationType.FinishToFinish Then
                        ' Here a negative finish-to-finish lag is applied in full, with no limit
                        ' from the predecessor's remaining days.
                        lEndZeroDate = Me.GetDateFromDateAndDuration(lPredTask.EarlyFinish, lLag)
                    Else : lEndZeroDate = Nothing
                    End If

                    ' The latest finish across links wins, and it is at least start plus
                    ' (remaining days - 1) from pESp.
                    If lEndZeroDate > lEndDay Then lEndDay = lEndZeroDate
                End If
            Next
        Next

        '** Get the Start Date
        If lEndDay = pESp Then
            lEndZeroDate = lEndDay
        Else
            lEndZeroDate = Me.GetDateFromDateAndDuration(lEndDay, CInt(-(lDuration - 1)))
        End If

        '** Result is from the early start prelim is with no predecessors.
        ' If the early start prelim without predecessors is later so use the early start prelim.
        If lEndZeroDate > pESp Then
            mEarlyStart = lEndZeroDate
        Else
            mEarlyStart = pESp
        End If

        If Me.Completed Then
            mEarlyFinish = mEarlyStart
        Else
            mEarlyFinish = lEndDay
        End If

        If mEarlyFinish.TimeOfDay < #11:59:59 PM#.TimeOfDay Then mEarlyFinish = mEarlyFinish.Date.Add(#11:59:59 PM#.TimeOfDay)

        If DebugCriticalPath = True Then CriticalPathLogMessage(CriticalPathLogFileName, "-----SetEsEfFromESpOrPred for Task:" & mID.ToString & "   ES:" & mEarlyStart.ToShortDateString & "   EF:" & mEarlyFinish.ToShortDateString)

    End Sub

End Class
