' Computes forward-pass early start and early finish dates for a task network in one of two ways.
' The enforced-integrity pass starts from one task. It seeds that task with its current dates and
' flags everything downstream. It then repeatedly schedules a frontier of successors whose flagged
' predecessors already have enforced early starts, and it can split partially completed tasks
' along the way. The all-predecessor passes clear the early dates, seed a start set, and then
' schedule each frontier task from the latest date its predecessors allow, while tracking the
' latest early finish and every task tied for it. Date.MaxValue in a start field marks a task as
' not yet scheduled, and the shared bCircularLoopError flag lets any pass stop once a circular
' path is reported.
Partial Public Class colTasks
    Implements IComparer(Of String)

#Region " Scheduling Methods"

    ''' <summary>
    ''' Makes recorded progress agree with each task's duration before a forward pass. The two
    ''' checks are independent, so a task with no actual finish whose completed minutes exceed its
    ''' duration only gets the second correction.
    ''' </summary>
    Private Sub ResetDurations()
        For Each wTask In mTaskList
            Dim wDuration As Long = wTask.Duration
            Dim wCompleted As Double = wTask.WorkDurationActualMinutes
            If wTask.ActualFinish = Nothing Then
                ' A Long duration is compared with a Double minute count, so 480 and 480.0 count
                ' as equal and the task's actual finish is taken from its planned finish.
                If wDuration = wCompleted Then
                    wTask.ActualFinish = wTask.Finish
                    If DebugLevel1 > 0 Then LogMessageWithDateTime(LogFileName, "Task:" & wTask.ID.ToString & " Actual Finish Reset to Finish")
                End If
            End If
            If wCompleted > wDuration Then
                If DebugLevel1 > 0 Then LogMessageWithDateTime(LogFileName, "Task:" & wTask.ID.ToString & " Duration Error: completed > duration, reset to duration")
                ' Progress is cleared before it is re-marked up to FinishDay, so the old excess
                ' minutes do not survive the reset.
                wTask.ClearProgress()
                wTask.MarkProgressToDate(wTask.FinishDay)
            End If
        Next
    End Sub
    Public Sub CalculateEarlyStartsBeginningWithTaskSuccessorsUseImmedPreds(pStartTask As cTask)
        ' The flag is cleared before each run because the pass only sets it and never resets it
        ' itself.
        Me.bCircularLoopError = False
        Me.EnforceIntegrityZeroFreeSlackIncludeImmedPreds(pStartTask, mProject.CriticalStartDay.DayDate)
    End Sub

    Public Sub CalculateEarlyStartsBeginningWithTaskSuccessorsUseAllPreds(pStartTask As cTask)
        Me.bCircularLoopError = False
        ' Starting from the task's own start day means tasks ahead of it in the network are not
        ' rescheduled by this pass.
        Me.CriticalPathStartDay = pStartTask.StartDay
        If Me.CriticalPathStartDay Is Nothing Then
            MsgBox("Invalid Activity Start Date", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' A non-workday start is moved forward on the task's own calendar. For example, a Saturday
        ' start on a Monday-to-Friday calendar becomes the following Monday. A null result means
        ' no later workday exists in the project span.
        If Not Me.CriticalPathStartDay.Workday(pStartTask.TaskCalendarZid) Then Me.CriticalPathStartDay = mProject.ProjSpan.NextWorkDayFromDay(pStartTask.TaskCalendarZid, Me.CriticalPathStartDay)
        If Me.CriticalPathStartDay Is Nothing Then
            MsgBox("Invalid Start Date for Early Start Calculations", MsgBoxStyle.Information)
        Else
            Me.CriticalPathEndDay = mProject.CriticalEndDay()
            If Me.CriticalPathEndDay Is Nothing Then
                MsgBox("Invalid Project End Date", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' The end day is moved backward using calendar 0, not the task's calendar, so the end
            ' of the analysis always falls on a workday of that calendar.
            If Not Me.CriticalPathEndDay.Workday(0) Then Me.CriticalPathEndDay = mProject.ProjSpan.PrevWorkDayFromDay(0, Me.CriticalPathEndDay)
            If Me.CriticalPathEndDay Is Nothing Then
                MsgBox("Invalid End Date for Critical Path Calculation" & vbCrLf & _
                       "Create a Marker Line and Set it to a Project End DayLine for end of Critical Path Analysis", MsgBoxStyle.Information)
            Else
                ' The log name is set even when debugging is off, so later CriticalPathLogMessage
                ' calls always get a name. The file itself is only created in debug mode.
                CriticalPathLogFileName = mProject.Name & "_CriticalPathLog.txt"
                If DebugCriticalPath Then CreateCriticalPathLogFile(CriticalPathLogFileName)
                ' Equal start and end days are also rejected, so the pass needs at least two
                ' distinct days to work with.
                If Me.CriticalPathEndDay <= Me.CriticalPathStartDay Then
                    MsgBox("Invalid Critical Path Start and End Dates" & vbCrLf & _
                       "Set Marker Lines as Project Start/End & Project Update Line", MsgBoxStyle.Information)
                    If DebugCriticalPath Then CriticalPathLogMessage(CriticalPathLogFileName, "Invalid Project Start and End Dates")
                Else
                    Me.EnforceIntegrityZeroFreeSlackIncludeAllPreds(pStartTask, Me.CriticalPathStartDay.DayDate)
                    ' The circular flag is raised inside MaxEfPlusFsLagOrEsPlusSsLag while
                    ' predecessors are evaluated, and it is reported here only after the pass has
                    ' returned.
                    If Me.bCircularLoopError Then MsgBox("Critical Early Start Calculations aborted due to circular paths", MsgBoxStyle.Information)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the seed set for the all-predecessor pass. The start task goes in first. Each
    ''' successor with several predecessors gets SetEsEfForPredsWithNoPreds, which receives the same
    ''' collection to add to. Chains of single-predecessor successors are followed down until a task
    ''' with several predecessors is reached.
    ''' </summary>
    Private Function SetEsEfForTasksWithNoSS_FS_PredsToStartTask(pStartTask As cTask) As colTasks
        Dim wScheduledTasks As New colTasks(mProject)
        wScheduledTasks.Add(pStartTask, False)
        Dim wID As Long = pStartTask.ID
        For Each wSuccessor As cTask In pStartTask.Successors.TaskList
            With wSuccessor
                ' Skipping the start task's own ID keeps a link back to the start task from
                ' restarting the walk.
                If .ID <> wID Then
                    If .Predecessors.Count > 1 Then
                        .SetEsEfForPredsWithNoPreds(wID, wScheduledTasks)
                    Else
                        Me.CheckSuccessorsForPredsWithNoPreds(wID, wSuccessor, wScheduledTasks)
                    End If
                End If

            End With
        Next
        Return wScheduledTasks
    End Function


    ''' <summary>
    ''' This is the recursive step behind the seed-set builder. It passes the start task ID and the
    ''' shared collection down each chain, so every branch adds to the same scheduled set.
    ''' </summary>
    Private Sub CheckSuccessorsForPredsWithNoPreds(pStartTaskID As Long, pCheckTask As cTask, pScheduledTasks As colTasks)
        For Each wSuccessor As cTask In pCheckTask.Successors.TaskList
            With wSuccessor
                If .ID <> pStartTaskID Then
                    If .Predecessors.Count > 1 Then
                        .SetEsEfForPredsWithNoPreds(pStartTaskID, pScheduledTasks)
                    Else
                        Me.CheckSuccessorsForPredsWithNoPreds(pStartTaskID, wSuccessor, pScheduledTasks)
                    End If
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Frozen and user-restricted tasks are not flagged, but the walk still recurses into their
    ''' successors. A successor shared by several chains is visited once per walk.
    ''' </summary>
    Public Sub EnforceIntegrityFlagForSuccessors()
        ' Each public call starts with an empty visited set, so flags from earlier walks never
        ' block a new one.
        Me.EnforceIntegrityFlagForSuccessors(New HashSet(Of Long))
    End Sub

    Private Sub EnforceIntegrityFlagForSuccessors(pVisited As HashSet(Of Long))
        For Each wTask As cTask In mTaskList
            ' HashSet.Add returns False for an ID already present. So if B and C both lead to D, D
            ' is handled on the first visit and skipped on the second, which also stops a circular
            ' chain from recursing forever.
            If Not pVisited.Add(wTask.ID) Then Continue For
            With wTask
                If Not .Frozen And Not .UserRestricted Then .EnforcedIntegrityFlag = True
                ' The recursion hands the same visited set to the successor collection, so IDs are
                ' shared across the whole walk rather than per level.
                If .Successors.Count > 0 Then .Successors.EnforceIntegrityFlagForSuccessors(pVisited)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Enforced-integrity forward pass from pStartTask. The order matters: the enforced dates are
    ''' cleared before the start task is seeded, otherwise the seed would be wiped, and the
    ''' downstream flags are set before the first frontier is chosen, because the frontier test
    ''' treats unflagged predecessors as already satisfied.
    ''' </summary>
    Private Sub EnforceIntegrityZeroFreeSlackIncludeImmedPreds(pStartTask As cTask, pPathStartDate As Date)
        Dim wNotScheduledTasks As New colTasks(mProject)
        Dim wScheduledTasks As New colTasks(mProject)
        Dim wIterations As Integer = 0
        ' Ignore means the user has not been asked yet. The split question is asked at most once
        ' per call, and that answer is reused for every partially complete task that follows.
        Dim wAnswer As MsgBoxResult = MsgBoxResult.Ignore

        Me.ClearEnforcedEarlyStartFinish()
        pStartTask.EnforcedEarlyStart = pStartTask.Start
        pStartTask.EnforcedEarlyFinish = pStartTask.Finish
        pStartTask.EnforceIntegrityFlagForSuccessors()
        Dim wTopSuccessorTasks As colTasks
        If pStartTask.PartialComplete Then
            If wAnswer = MsgBoxResult.Ignore Then wAnswer = MsgBox("Split Partially Completed Activities into" & vbCrLf & _
                "a Completed Part and a Remaining Part?", MsgBoxStyle.YesNo + MsgBoxStyle.Information)
            If wAnswer = MsgBoxResult.Yes Then
                Dim wSplitTask As cTask = mProject.ProjChart.SplitPartialCompletedTask(pStartTask)
                ' When the split succeeds, the task it returns becomes the seed, so the walk
                ' continues from that part instead of the original task.
                If wSplitTask IsNot Nothing Then pStartTask = wSplitTask
            End If
        End If
        wNotScheduledTasks.Add(pStartTask, False)
        wTopSuccessorTasks = wNotScheduledTasks.SuccessorsWhosePredsAreAllEnforcedIntegrityScheduled
        Do While wTopSuccessorTasks.Count > 0
            wIterations += 1
            ' The 200000 cap stops an endless frontier cycle. Exiting here leaves whatever
            ' enforced dates were already set.
            If wIterations > 200000 Then
                MsgBox("Enforce Integrity Loop Error", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Dim wMessage As String = wTopSuccessorTasks.TaskNumbersString
            If DebugCriticalPath Then CriticalPathLogMessage(CriticalPathLogFileName, "----- Scheduling Forward Pass:" & wIterations.ToString & "  Tasks To Schedule: -----" & wMessage)
            For Each wTask As cTask In wTopSuccessorTasks.TaskList
                If wTask.PartialComplete Then
                    If wAnswer = MsgBoxResult.Ignore Then wAnswer = MsgBox("Split Partially Completed Activities into" & vbCrLf & _
                        "a Completed Part and a Remaining Part?", MsgBoxStyle.YesNo + MsgBoxStyle.Information)
                    If wAnswer = MsgBoxResult.Yes Then
                        Dim wSplitTask As cTask = mProject.ProjChart.SplitPartialCompletedTask(wTask)
                        ' After a successful split, the returned part is scheduled and queued so
                        ' its successors join the next frontier. The original task loses its
                        ' predecessor links and is given actual dates that end on the workday
                        ' before the split part starts.
                        If wSplitTask IsNot Nothing Then
                            wScheduledTasks.Add(wSplitTask, False)
                            ' This is read after the split call, so it is the original task's
                            ' duration as it stands once the split has been made.
                            Dim wRemainingDuration As Double = wTask.DurationDays
                            wSplitTask.EnforceIntgrityUpdateStartWithEsEfForTask()
                            wTask.DeletePredecessorLinks(mProject)
                            Dim wSplitFinish As Date = mProject.ProjSpan.PrevWorkDateFromDate(wTask.TaskCalendarZid, wSplitTask.Start)
                            ' The start is stepped back from the finish by one less than the
                            ' duration. A duration of 3 days gives an offset of −2, so the start
                            ' and finish count as three days together.
                            Dim wSplitStart As Date = wTask.GetDateFromDateAndDuration(wSplitFinish, CInt(-(wRemainingDuration - 1)))
                            If IsDate(wSplitFinish) And IsDate(wSplitStart) Then
                                If wSplitStart <= wSplitFinish Then
                                    ' The finish is pushed to 23:59:59 on the same date, so the
                                    ' completed part covers its whole last day. This only happens
                                    ' when the start is not after the finish.
                                    If wSplitFinish.TimeOfDay < (#11:59:59 PM#).TimeOfDay Then
                                        wSplitFinish = wSplitFinish.Date.Add((#11:59:59 PM#).TimeOfDay)
                                    End If
                                End If
                                wTask.ActualStart = wSplitStart
                                wTask.ActualFinish = wSplitFinish
                                ' The enforced early start is the finish date at midnight and the
                                ' enforced early finish is the end-of-day value. This marks the
                                ' task as scheduled for the frontier test.
                                wTask.EnforcedEarlyStart = wSplitFinish.Date
                                wTask.EnforcedEarlyFinish = wSplitFinish
                            End If
                            wTask.MoveTaskDownToFreeRowIfOverlapping()
                        End If
                    Else
                        wTask.EnforceIntgrityUpdateStartWithEsEfForTask()
                    End If
                Else
                    wTask.EnforceIntgrityUpdateStartWithEsEfForTask()
                End If
            Next
            ' The flag is checked once per batch, so the rest of the current frontier is still
            ' processed before the pass stops.
            If Me.bCircularLoopError Then Exit Sub
            If wScheduledTasks.Count > 0 Then
                ' Split parts are appended to the frontier before the next one is chosen, so their
                ' successors can qualify as well.
                wTopSuccessorTasks.AddCollection(wScheduledTasks, False)
                wScheduledTasks.Clear()
            End If
            Dim wTest As colTasks
            wTest = wTopSuccessorTasks.SuccessorsWhosePredsAreAllEnforcedIntegrityScheduled
            ' When no successor has all its flagged predecessors scheduled, the walk falls back to
            ' every successor of the frontier. This keeps the walk moving past a task that is
            ' waiting on a predecessor that never gets a date. The loop only ends when a frontier
            ' has no successors, the cap is hit or a circular path is flagged.
            If wTest.Count = 0 Then
                wTest = wTopSuccessorTasks.Successors()
            End If
            wTopSuccessorTasks = wTest

        Loop

    End Sub
    ''' <summary>
    ''' Returns True on the first other task whose dates overlap pTask, using an argument of 0. The
    ''' task itself is skipped by matching ID, and an empty collection returns False.
    ''' </summary>
    Public Function DateOverlapWithTask(pTask As cTask) As Boolean
        For Each wTask As cTask In mTaskList
            With wTask
                If .ID <> pTask.ID Then
                    If .DateOverlap(pTask, 0) Then Return True
                End If
            End With
        Next
        Return False
    End Function

    ''' <summary>
    ''' All-predecessor forward pass from pStartTask. Each frontier task's early start and finish
    ''' come from the latest date its predecessors allow, as computed by
    ''' MaxEfPlusFsLagOrEsPlusSsLag, before the next frontier is selected.
    ''' </summary>
    Private Sub EnforceIntegrityZeroFreeSlackIncludeAllPreds(pStartTask As cTask, pPathStartDate As Date)
        Dim wNotScheduledTasks As New colTasks(mProject)
        Dim wScheduledTasks As colTasks
        Dim wLatestEsEfDate As Date
        Dim wIterations As Integer = 0
        Me.ClearEarlyStartFinish()
        ' Assigning Nothing to a Date gives Date.MinValue, so the first early finish compared
        ' always becomes the new latest.
        Me.LatestEarlyFinish = Nothing
        Me.TaskWithLatestEarlyFinish = Nothing

        ' Durations are corrected before the start task is seeded, so every date computed below
        ' uses the corrected progress.
        Me.ResetDurations()

        pStartTask.EarlyStart = pStartTask.Start
        pStartTask.EarlyFinish = pStartTask.Finish
        wNotScheduledTasks = Me.SetEsEfForTasksWithNoSS_FS_PredsToStartTask(pStartTask)
        Dim wTopSuccessorTasks As colTasks
        wTopSuccessorTasks = wNotScheduledTasks.SuccessorsWhosePredsAreAllEsScheduled
        Me.TaskswithLatestEarlyFinishes = New colTasks(mProject)
        Do While wTopSuccessorTasks.Count > 0
            wIterations += 1
            ' This cap is ten times the one in the enforced-integrity pass. Reaching it leaves the
            ' dates set so far in place.
            If wIterations > 2000000 Then
                MsgBox("Enforce Integrity Loop Error", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Dim wMessage As String = wTopSuccessorTasks.TaskNumbersString
            If DebugCriticalPath Then CriticalPathLogMessage(CriticalPathLogFileName, "----- Scheduling Forward Pass:" & wIterations.ToString & "  Tasks To Schedule: -----" & wMessage)
            For Each wTask As cTask In wTopSuccessorTasks.TaskList
                With wTask
                    wLatestEsEfDate = .Predecessors.MaxEfPlusFsLagOrEsPlusSsLag(wTask, pPathStartDate, Me.bCircularLoopError)
                    ' Exit For only ends the current batch. The check after the loop is what ends
                    ' the whole pass.
                    If Me.bCircularLoopError Then Exit For
                    .SetEsEfFromESpOrPred(wLatestEsEfDate)
                    ' Tracks ties for the latest early finish. A finishing on day 10 gives [A]. B
                    ' on day 12 replaces it with [B]. C also on day 12 gives [B, C], and
                    ' TaskWithLatestEarlyFinish stays B.
                    If .EarlyFinish > Me.LatestEarlyFinish Then
                        Me.LatestEarlyFinish = .EarlyFinish
                        Me.TaskWithLatestEarlyFinish = wTask
                        Me.TaskswithLatestEarlyFinishes.Clear()
                        Me.TaskswithLatestEarlyFinishes.Add(wTask, False)
                    ElseIf .EarlyFinish = Me.LatestEarlyFinish Then
                        Me.TaskswithLatestEarlyFinishes.Add(wTask, False)
                    End If
                    If DebugCriticalPath Then
                        Dim wMessage2() As String = {"-----SetEsEfFromESpOrPred for Task:", .ID.ToString, _
                                             "   ES:", .EarlyStart.ToShortDateString, "   EF:", .EarlyFinish.ToShortDateString}
                        CriticalPathLogMessage(CriticalPathLogFileName, String.Concat(wMessage2))
                    End If
                End With
            Next
            If Me.bCircularLoopError Then Exit Sub
            ' The next frontier is selected only from successors of tasks scheduled in this batch.
            wScheduledTasks = wTopSuccessorTasks.SuccessorsWhosePredsAreAllEsScheduled
            wTopSuccessorTasks = wScheduledTasks
        Loop

    End Sub
    ''' <summary>
    ''' Same forward pass as the all-predecessor version, but seeded by
    ''' SetEsEfForTasksWithNoSS_FS_PredsToProjStart2 instead of a start task. The loop runs until
    ''' the frontier is empty or a circular path is flagged.
    ''' </summary>
    Private Sub EsEfFwdPass2(pCriticalPathStartDate As Date)
        Dim wNotScheduledTasks As colTasks
        Dim wScheduledTasks As colTasks
        Dim wLatestEsEfDate As Date
        Dim wIterations As Integer = 0
        Me.ClearEarlyStartFinish()
        Me.LatestEarlyFinish = Nothing
        Me.TaskWithLatestEarlyFinish = Nothing

        Me.ResetDurations()

        wNotScheduledTasks = Me.SetEsEfForTasksWithNoSS_FS_PredsToProjStart2
        Dim wTopSuccessorTasks As colTasks
        wTopSuccessorTasks = wNotScheduledTasks.SuccessorsWhosePredsAreAllEsScheduled
        Me.TaskswithLatestEarlyFinishes = New colTasks(mProject)
        Do While wTopSuccessorTasks.Count > 0

            wIterations += 1
            Dim wMessage As String = wTopSuccessorTasks.TaskNumbersString
            If DebugCriticalPath Then CriticalPathLogMessage(CriticalPathLogFileName, "----- Scheduling Forward Pass:" & wIterations.ToString & "  Tasks To Schedule: -----" & wMessage)
            For Each wTask As cTask In wTopSuccessorTasks.TaskList
                With wTask
                    wLatestEsEfDate = .Predecessors.MaxEfPlusFsLagOrEsPlusSsLag(wTask, pCriticalPathStartDate, Me.bCircularLoopError)
                    If Me.bCircularLoopError Then Exit For
                    .SetEsEfFromESpOrPred(wLatestEsEfDate)
                    If .EarlyFinish > Me.LatestEarlyFinish Then
                        Me.LatestEarlyFinish = .EarlyFinish
                        Me.TaskWithLatestEarlyFinish = wTask
                        Me.TaskswithLatestEarlyFinishes.Clear()
                        Me.TaskswithLatestEarlyFinishes.Add(wTask, False)
                    ElseIf .EarlyFinish = Me.LatestEarlyFinish Then
                        Me.TaskswithLatestEarlyFinishes.Add(wTask, False)
                    End If
                    If DebugCriticalPath Then
                        Dim wMessage2() As String = {"-----SetEsEfFromESpOrPred for Task:", .ID.ToString, _
                                             "   ES:", .EarlyStart.ToShortDateString, "   EF:", .EarlyFinish.ToShortDateString}
                        CriticalPathLogMessage(CriticalPathLogFileName, String.Concat(wMessage2))
                    End If
                End With
            Next
            If Me.bCircularLoopError Then Exit Sub
            wScheduledTasks = wTopSuccessorTasks.SuccessorsWhosePredsAreAllEsScheduled
            wTopSuccessorTasks = wScheduledTasks
        Loop

    End Sub
    ''' <summary>
    ''' Gathers the predecessors of every task in this collection into one new collection, passing
    ''' False to AddCollection.
    ''' </summary>
    Public Function Predecessors() As colTasks
        Dim wPredSuccList As New colTasks(mProject)
        For Each wTask As cTask In mTaskList
            wPredSuccList.AddCollection(wTask.Predecessors, False)
        Next
        Return wPredSuccList
    End Function
    ''' <summary>
    ''' Gathers the successors of every task in this collection into one new collection. The
    ''' enforced-integrity pass uses this as its fallback frontier.
    ''' </summary>
    Public Function Successors() As colTasks
        Dim wPredSuccList As New colTasks(mProject)
        For Each wTask As cTask In mTaskList
            wPredSuccList.AddCollection(wTask.Successors, False)
        Next
        Return wPredSuccList
    End Function
    ''' <summary>
    ''' Selection step for a backward pass. A predecessor that still has LateStart at MaxValue
    ''' qualifies when every one of its successors, apart from those with a circular path back to
    ''' it, already has a late start. Leaving out the successors on a cycle keeps a loop from
    ''' blocking selection forever.
    ''' </summary>
    Private Function PredecessorsWhoseSuccsAreAllLsScheduled() As colTasks
        Dim wPredsWhoseSuccsAreAllLsScheduled As New colTasks(mProject)
        Dim wTaskSuccsLateStart As New colTasks(mProject)
        Dim wNodesVisitedDictionary As New SortedList(Of String, cRelationship)
        For Each wTask As cTask In mTaskList
            For Each wPred As cTask In wTask.Predecessors.mTaskList
                Dim wTest As cTask = wPred
                wTaskSuccsLateStart.Clear()
                If wTest.LateStart = Date.MaxValue Then
                    For Each wSucc As cTask In wTest.Successors.TaskList
                        Dim wTestSucc As cTask = wSucc
                        ' The visited list is cleared before each circular-path test, so nodes
                        ' seen in one test do not affect the next.
                        wNodesVisitedDictionary.Clear()
                        If Not wTestSucc.Successors.HasCircularPathToPredecessor(wTest.ID, wTestSucc.ID, wNodesVisitedDictionary) Then
                            wTaskSuccsLateStart.Add(wTestSucc, False)
                        End If
                    Next
                    If wTaskSuccsLateStart.AllTasksLsAreScheduled Then wPredsWhoseSuccsAreAllLsScheduled.Add(wPred, False)
                End If
            Next
        Next
        Return wPredsWhoseSuccsAreAllLsScheduled
    End Function
    ''' <summary>
    ''' Picks successors that have no enforced early start yet and whose predecessors all count as
    ''' ready. For example, a successor with a flagged, scheduled P1 and an unflagged P2 qualifies,
    ''' but adding a flagged P3 still at MaxValue blocks it.
    ''' </summary>
    Private Function SuccessorsWhosePredsAreAllEnforcedIntegrityScheduled() As colTasks
        Dim wSuccessorTasksToSchedule As New colTasks(mProject)

        For Each wTask As cTask In mTaskList
            For Each wSuccessor As cTask In wTask.Successors.mTaskList
                Dim wScheduleSuccessor As Boolean = True
                If wSuccessor.EnforcedEarlyStart = Date.MaxValue Then
                    For Each wPredecessor As cTask In wSuccessor.Predecessors.mTaskList
                        With wPredecessor
                            ' The first two branches are empty on purpose: a flagged, scheduled
                            ' predecessor and an unflagged predecessor both leave the successor
                            ' eligible, and only a flagged, unscheduled predecessor blocks it.
                            If .EnforcedIntegrityFlag And .EnforcedEarlyStart <> Date.MaxValue Then
                            ElseIf Not .EnforcedIntegrityFlag Then
                            Else
                                wScheduleSuccessor = False
                            End If
                        End With
                    Next
                    If wScheduleSuccessor Then wSuccessorTasksToSchedule.Add(wSuccessor, False)
                End If
            Next
        Next
        Return wSuccessorTasksToSchedule


    End Function


    ''' <summary>
    ''' Picks successors that have no early start yet once every predecessor not on a circular path
    ''' back to them has an early start. A predecessor reached only through a loop therefore cannot
    ''' hold its successor back forever.
    ''' </summary>
    Private Function SuccessorsWhosePredsAreAllEsScheduled() As colTasks
        Dim wSuccessorTasksToSchedule As New colTasks(mProject)
        Dim wPredecessorsTasksScheduled As New colTasks(mProject)
        Dim wNodesVisitedDictionary As New SortedList(Of String, cRelationship)
        For Each wTask As cTask In mTaskList
            For Each wSuccessor As cTask In wTask.Successors.mTaskList
                Dim wTest As cTask = wSuccessor
                wPredecessorsTasksScheduled.Clear()
                If wTest.EarlyStart = Date.MaxValue Then
                    For Each wPred As cTask In wTest.Predecessors.TaskList
                        wNodesVisitedDictionary.Clear()
                        ' The visited list is cleared for each predecessor because
                        ' HasCircularPathToSuccessor uses it as scratch space for a single search.
                        If Not wPred.Predecessors.HasCircularPathToSuccessor(wTest.ID, wPred.ID, wNodesVisitedDictionary) Then
                            wPredecessorsTasksScheduled.Add(wPred, False)
                        End If
                    Next
                    If wPredecessorsTasksScheduled.AllTasksEsAreScheduled Then
                        wSuccessorTasksToSchedule.Add(wSuccessor, False)
                    End If
                End If
            Next
        Next
        Return wSuccessorTasksToSchedule

    End Function


    ''' <summary>
    ''' Critical-path forward pass. Critical tasks with no predecessors are set to the project start
    ''' first, and then each round schedules the unscheduled critical tasks whose predecessors
    ''' already have early starts. The loop stops when a round finds none, so it relies on each
    ''' scheduled task dropping out of the next selection.
    ''' </summary>
    Public Sub CriticalEsEfFwdPass()
        Me.CriticalSetEsEfForTasksWithNoPredsToProjStart()
        Dim wNotScheduledTasks As colTasks = NotScheduledCriticalTasksWhosePredecessorsAreAllEsScheduled()
        While wNotScheduledTasks.Count > 0
            For Each wTask As cTask In wNotScheduledTasks.TaskList
                With wTask
                    Dim wLatestEsEfDate As Date
                    wLatestEsEfDate = .Predecessors.CriticalMaxEfPlusFsLagOrEsPlusSsLag(wTask)
                    .CriticalSetEsEfFromESpOrPred(wLatestEsEfDate)
                End With
            Next
            wNotScheduledTasks = NotScheduledCriticalTasksWhosePredecessorsAreAllEsScheduled()
        End While
    End Sub
    Private Sub LinkLagProgressSuccessorsUpdate(pPredecessor As cTask)
    End Sub


#End Region
End Class
