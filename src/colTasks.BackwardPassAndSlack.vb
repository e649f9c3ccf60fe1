Option Strict On
Option Explicit On

Imports System
Imports Dalrelia.GanttDiagram
Imports System.Collections.Generic
Imports System.IO
Imports Dalrelia.DalreliaGeneral
Imports Dalrelia.GanttDiagram.GanttDiagramLib


Partial Public Class colTasks
    Implements IComparer(Of String)

    '************************************************************************
    ' This file contains the SCHEDULING AND UPDATE methods of this class.
    '************************************************************************

    Public Sub CriticalLsLfBkwdPass()

        'This subroutine contains the portion of the schedule analysis algorithm 
        'that calculates ALAP late start and late finish dates.

        'Task Level Assumptions, 
        'Any task A scheduled ALAP must have event flag set to True and Early and Late daates entered (leveled in no leveling occurs).
        'Any task A scheduled ALAP that starts within n days of some work period in the future, must end its prior work period
        'that spans the last day before the work period start. This allows SS lags to start wiht 0 days of lag.
        'The calulations assume any task A scheduled ALAP whose early finish started at least n days ago has been completed.
        'Actively working a task A scheduled ALAP willl delay the starting of it's start to start successors
        '  and will push the ALAP dates of it's predeccesors.
        'If work is reperted on task A scheduled ALAP past the project update date, this work will be considered to have started
        '  on the day the work is reported.


        '*************************************************************************
        'The subroutine looks for task A not scheduled with all successors scheduled.
        'Successors scheduled are not critical unless the date is later than the project end date.
        'For each scheduled successor, find NoES..Minf(CLS-FS lag, CLF-FF Lag)
        'At the end of the method all critical tasks have been scheduled. 
        '*************************************************************************

        'set critical late start late finish of update day to early start early finish
        Call CriticalSetLsLfForTasksWithNoSuccsToEfMax()
        Dim pMinLSLF As Date
        Dim pTask As cTask

        'Get tasks whose successors are all Ls scheduled.
        '   if LF <=update day, LS = ES
        '   Else scheduled a critical tasks
        Dim pTasksWS_AS_LS_Scheduled As colTasks = Me.NotScheduledCriticalTasksWhoseSuccessorsAreAllLsScheduled

        ' The loop ends only when the query returns an empty collection. Each pass must leave its
        ' tasks critically LS-scheduled, or the same tasks would be returned again and the loop
        ' would not end.
        Do While pTasksWS_AS_LS_Scheduled.Count > 0

            For Each pTask In pTasksWS_AS_LS_Scheduled.TaskList
                ' The successor-side minimum is computed against this task, so the lags on the
                ' links into each successor apply.
                pMinLSLF = pTask.Successors.CriticalMinLsMinusFsLagOrLfMinusFfLag(pTask)
                pTask.CriticalSetLsLfFromLFpOrSucc(pMinLSLF)
            Next pTask

            'Move up a logic level
            pTasksWS_AS_LS_Scheduled = Me.NotScheduledCriticalTasksWhoseSuccessorsAreAllLsScheduled

        Loop

    End Sub
    Public Sub LsLfBkwdPass()

        'This subroutine contains the portion of the schedule analysis algorithm 
        'that calculates ALAP late start and late finish dates.

        'Task Level Assumptions, 
        'Any task A scheduled ALAP must have event flag set to True and Early and Late daates entered (leveled in no leveling occurs).
        'Any task A scheduled ALAP that starts within n days of some work period in the future, must end its prior work period
        'that spans the last day before the work period start. This allows SS lags to start wiht 0 days of lag.
        'The calulations assume any task A scheduled ALAP whose early finish started at least n days ago has been completed.
        'Actively working a task A scheduled ALAP willl delay the starting of it's start to start successors
        '  and will push the ALAP dates of it's predeccesors.
        'If work is reperted on task A scheduled ALAP past the project update date, this work will be considered to have started
        '  on the day the work is reported.


        '*************************************************************************
        'The subroutine looks for task A not scheduled with all successors scheduled.
        ' For each scheduled successor, find  Min(LS-FS lag,  LF-FF Lag)
        'At the end of the method all  tasks have been scheduled. 
        '*************************************************************************
        Dim pMinLSLF As Date
        Dim pTask As cTask
        Dim DebugPassCounter As Integer = 0


        'set late start late finish of tasks with no successors
        Me.ClearLateStartFinish()
        ' Late dates are cleared before the tasks with no successors are seeded. Otherwise
        ' leftover late dates could make tasks look already scheduled and drop them from the
        ' query.
        Me.SetLsLfForTasksWithNoSuccsToEfMax()

        'Get tasks whose successors are all Ls scheduled.
        '   if LF <= update day, LS = ES
        '   Else schedule a tasks
        Dim pTasksWS_AS_LS_Scheduled As colTasks = Me.NotScheduledTasksWhoseSuccessorsAreAllLsScheduled

        ' Each pass schedules the tasks whose successors all have late starts. The next query then
        ' returns their predecessors, one logic level further back.
        Do While pTasksWS_AS_LS_Scheduled.Count > 0
            DebugPassCounter = DebugPassCounter + 1
            Dim ds As String = pTasksWS_AS_LS_Scheduled.TaskNumbersString()
            For Each pTask In pTasksWS_AS_LS_Scheduled.TaskList
                ' Each task's late dates come from the earliest successor constraint, taken as the
                ' late start minus the FS lag or the late finish minus the FF lag.
                pMinLSLF = pTask.Successors.MinLsMinusFsLagOrLfMinusFfLag(pTask)
                pTask.SetLsLfFromLFpOrSucc(pMinLSLF)
                If DebugCriticalPath Then
                    CriticalPathLogMessage(CriticalPathLogFileName, "-----SetEsEfFromESpOrSucc for Task:" + pTask.ID.ToString() + "   ES:" + pTask.EarlyStart.ToShortDateString() + "   EF:" + pTask.EarlyFinish.ToShortDateString())
                End If
            Next pTask

            'Move up a lag level
            pTasksWS_AS_LS_Scheduled = Me.NotScheduledTasksWhoseSuccessorsAreAllLsScheduled

        Loop

    End Sub
    Public Sub LsLfBkwdPass2()

        'This subroutine contains the portion of the schedule analysis algorithm 
        'that calculates ALAP late start and late finish dates.

        'Task Level Assumptions, 
        'Any task A scheduled ALAP must have event flag set to True and Early and Late daates entered (leveled in no leveling occurs).
        'Any task A scheduled ALAP that starts within n days of some work period in the future, must end its prior work period
        'that spans the last day before the work period start. This allows SS lags to start wiht 0 days of lag.
        'The calulations assume any task A scheduled ALAP whose early finish started at least n days ago has been completed.
        'Actively working a task A scheduled ALAP willl delay the starting of it's start to start successors
        '  and will push the ALAP dates of it's predeccesors.
        'If work is reperted on task A scheduled ALAP past the project update date, this work will be considered to have started
        '  on the day the work is reported.


        '*************************************************************************
        'The subroutine looks for task A not scheduled with all successors scheduled.
        ' For each scheduled successor, find  Min(LS-FS lag,  LF-FF Lag)
        'At the end of the method all  tasks have been scheduled. 
        '*************************************************************************
        Dim pMinLSLF As Date
        Dim pTask As cTask
        Dim DebugPassCounter As Integer = 0


        Me.ClearLateStartFinish()

        'Get tasks whose successors are all Ls scheduled.
        '   if LF <= update day, LS = ES
        '   Else schedule a tasks

        Dim pTasksWS_AS_LS_Scheduled As colTasks

        ' The seeding call returns the tasks with no successors. Each later level is taken from
        ' the predecessors of the level just scheduled, not from a scan of the whole collection.
        Dim PredColTasksWhoseSuccessorsAreAlsAsScheduled As colTasks = Me.SetLsLfForTasksWithNoSuccsToEfMax2
        Dim pPredColTasksWhoseSuccessorsAreAlsAsScheduled As colTasks = PredColTasksWhoseSuccessorsAreAlsAsScheduled.PredecessorsWhoseSuccsAreAllLsScheduled
        pTasksWS_AS_LS_Scheduled = pPredColTasksWhoseSuccessorsAreAlsAsScheduled

        ' Only tasks reachable backwards, level by level, from the seeded tasks are scheduled by
        ' this loop.
        Do While pTasksWS_AS_LS_Scheduled.Count > 0

            DebugPassCounter = DebugPassCounter + 1
            Dim ds As String = pTasksWS_AS_LS_Scheduled.TaskNumbersString()

            If DebugCriticalPath Then
                CriticalPathLogMessage(CriticalPathLogFileName, "----- " + "Scheduling Backward Pass:" + DebugPassCounter.ToString() + "  " + "Tasks To Schedule: " + "-----" + ds)
            End If


            For Each pTask In pTasksWS_AS_LS_Scheduled.TaskList
                pMinLSLF = pTask.Successors.MinLsMinusFsLagOrLfMinusFfLag(pTask)

                pTask.SetLsLfFromLFpOrSucc(pMinLSLF)

                If DebugCriticalPath Then
                    CriticalPathLogMessage(CriticalPathLogFileName, "-----" + "MinLsMinusFsLagOrLfMinusFfLag for Task:" + pTask.ID.ToString() + "   " + "LS:" + pTask.LateStart.ToShortDateString() + "   " + "LF:" + pTask.LateFinish.ToShortDateString())
                End If

            Next pTask

            'Move up a lag level
            pPredColTasksWhoseSuccessorsAreAlsAsScheduled = pPredColTasksWhoseSuccessorsAreAlsAsScheduled.PredecessorsWhoseSuccsAreAllLsScheduled
            pTasksWS_AS_LS_Scheduled = pPredColTasksWhoseSuccessorsAreAlsAsScheduled

        Loop

    End Sub
    Public Sub SetCriticalSlack()

        'A task is assumed to end when the number of duration days assigned have been worked and after any 
        '  actual work has been reported. Therefore, If a task started late because work did not begin on
        '  the planned start date, the task will finish late even if the scheduling mode is ALAP.

        Dim pTask As cTask

        ' Each task computes its own slack. The order of tasks does not affect the result here.
        For Each pTask In Me.mTaskList
            pTask.SetCriticalSlack()
        Next pTask
    End Sub
    Public Sub SetTotalSlack()

        'A task is assumed to end when the number of duration days assigned have been worked and after any 
        '  actual work has been reported. Therefore, If a task started late because work did not begin on
        '  the planned start date, the task will finish late even if the scheduling mode is ALAP.

        Dim pTask As cTask

        For Each pTask In Me.mTaskList
            pTask.SetTotalSlack()
        Next pTask
    End Sub
    Public Sub SetTotalFloat()

        'A task is assumed to end when the number of duration days assigned have been worked and after any 
        '  actual work has been reported. Therefore, If a task started late because work did not begin on
        '  the planned start date, the task will finish late even if the scheduling mode is ALAP.

        Dim pTask As cTask

        For Each pTask In Me.mTaskList
            pTask.SetTotalFloat()
        Next pTask
    End Sub

    Private Function CriticalTasks() As colTasks
        'Returns the tasks that are marked critical.
        Dim pTask As cTask
        ' A new collection is built, so adding to it does not change this collection's task list.
        Dim pCriticalTaskList As colTasks = New colTasks(mProject)

        For Each pTask In Me.mTaskList
            If pTask.Critical Then
                pCriticalTaskList.Add(pTask, False)
            End If
        Next pTask

        Return pCriticalTaskList
    End Function

    Public Sub CheckCriticalPath()
        'Test the hypothesis that there may be more than one critical path.

        Dim pTaskswithLatestEarlyFinishes As colTasks = New colTasks(mProject)
        Dim pTaskswithLatestEarlyFinishes2 As colTasks = New colTasks(mProject)
        Dim pTaskswithLatestEarlyFinishes3 As colTasks = New colTasks(mProject)
        Dim pFloat As Single
        Dim pMinFLoat As Single = Single.MaxValue
        Dim pMinCriticalPathFLoat As Single = Single.MaxValue
        Dim pTasks As colTasks = New colTasks(mProject)
        Dim pLastFinishDate As DateTime = DateTime.MaxValue
        Dim pTasks2 As colTasks = New colTasks(mProject)
        Dim pMinCriticalPathP2FLoat As Single = Single.MaxValue

        Dim pUpdateDate As DateTime = mProject.ProjectUpdateDay.DayDate
        Dim pProjectEndDate As DateTime = mProject.ProjectEndDay.DayDate


        'Calculate total float for tasks with latest early finish.
        For Each Me.TaskWithLatestEarlyFinish In Me.TaskswithLatestEarlyFinishes.TaskList
            ' The cumulative float is reset before the path float is measured from the
            ' predecessors back to the update date.
            TaskWithLatestEarlyFinish.CriticalPathCumlativeFloat = 0.0F
            pFloat = TaskWithLatestEarlyFinish.Predecessors.GetMinEfEsPathFloat(pUpdateDate, Me.TaskWithLatestEarlyFinish)
            TaskWithLatestEarlyFinish.CriticalPathTotalFloat = pFloat

            If pFloat < pMinCriticalPathFLoat Then
                pMinCriticalPathFLoat = pFloat
            End If
        Next


        ' If the collection was empty, the minimum is still Single.MaxValue and no critical tasks
        ' are marked.
        If pMinCriticalPathFLoat < Single.MaxValue Then
            'If a task has been scheduled.
            SetCriticalTasks(pMinCriticalPathFLoat)
        End If

    End Sub
    Public Sub CriticalSetEsEfForTasksWithNoPredsToProjStart()
        'Sets the critical early start and early finish of tasks
        'without predecessors to the project update day.
        Dim pTask As cTask
        Dim ProjStartDay As cCalendarDay = mProject.ProjectUpdateDay

        For Each pTask In Me.mTaskList
            With pTask

                ' The critical pass anchors only tasks with no predecessors. Completed tasks are
                ' not treated specially here.
                If (.Predecessors.Count = 0) Then
                    .CriticalEsEfSet(ProjStartDay)
                End If

            End With
        Next pTask

    End Sub
    Public Sub SetEsEfForTasksWithNoPredsToProjStart()
        'Sets the early start and early finish of tasks without predecessors
        'or completed on or before the project update day to the project update day.
        Dim pTask As cTask
        Dim ProjStartDay As cCalendarDay = mProject.ProjectUpdateDay

        For Each pTask In Me.mTaskList
            With pTask

                ' Or evaluates both sides, so ActualFinish is read even for tasks with no
                ' predecessors. A task completed on or before the update day is anchored at the
                ' update day as if it had no predecessors.
                If (.Predecessors.Count = 0) Or (.Completed And .ActualFinish.Date <= ProjStartDay.DayDate) Then
                    .EsEfSet(ProjStartDay)
                End If

            End With
        Next pTask

    End Sub
    Private Sub SetEsEfForTasksWithNoSS_FS_PredsToProjStart()
        Dim pTask As cTask
        Dim pSS_FS_NoPredsColTasks As colTasks
        Dim ProjStartDay As cCalendarDay = mProject.ProjectUpdateDay

        For Each pTask In Me.mTaskList

            With pTask

                ' A task is anchored at the update day when it has no predecessors, was completed
                ' by the update day, has no relevant SS/FS predecessors, or all of those
                ' predecessors are completed. Any other task is left for the forward pass.
                If (.Predecessors.Count = 0) Or (.Completed And .ActualFinish.Date <= ProjStartDay.DayDate) Then
                    .EsEfSet(ProjStartDay)
                Else
                    pSS_FS_NoPredsColTasks = .Predecessors.Predecessors_Any_SS_FS(.ID, .TaskRelationships)
                    If pSS_FS_NoPredsColTasks.Count = 0 Then
                        .EsEfSet(ProjStartDay)
                    Else
                        If pSS_FS_NoPredsColTasks.AllCompleted Then
                            .EsEfSet(ProjStartDay)
                        End If
                    End If
                End If

            End With
        Next pTask

    End Sub
    Private Function SetEsEfForTasksWithNoSS_FS_PredsToProjStart2() As colTasks
        Dim pTask As cTask

        Dim pTasksWithNoSSFSpreds As colTasks = New colTasks(mProject)

        For Each pTask In Me.mTaskList

            With pTask

                If (.Predecessors.Count = 0) Then

                    ' The anchor is CriticalPathStartDay, not the update day, so that field must
                    ' be set before this call.
                    .EsEfSet(CriticalPathStartDay)

                    If DebugCriticalPath Then
                        CriticalPathLogMessage(CriticalPathLogFileName, "-----" + "Set ES EF for Activity with No Preds - Task:" + .ID.ToString() + "   " + "ES:" + .EarlyStart.ToShortDateString() + "   " + "EF:" + .EarlyFinish.ToShortDateString())
                    End If

                    pTasksWithNoSSFSpreds.Add(pTask, False)

                End If

            End With
        Next pTask

        ' The returned tasks are the seed level for a level-by-level forward pass.
        Return pTasksWithNoSSFSpreds


    End Function

    ''' <summary>
    ''' For example, tasks 4, 7 and 9 give "4, 7, 9". An empty collection gives an empty string.
    ''' </summary>
    Private Function TaskNumbersString() As String
        'Returns the task numbers of this collection as a comma separated list.
        Dim pTask As cTask
        ' The separator is added before every entry except the first, so the string never starts
        ' or ends with a comma.
        Dim pTaskNumbers As String = ""

        For Each pTask In Me.mTaskList
            If pTaskNumbers <> "" Then
                pTaskNumbers &= ", "
            End If
            pTaskNumbers &= pTask.IDstr
        Next pTask

        Return pTaskNumbers
    End Function


    Public Function MaxEfPlusFsLagOrEsPlusSsLag(ByVal pSuccessor As cTask, ByVal pCriticalPathStartDate As DateTime, ByRef bCircularLoop As Boolean) As Date
        'This function loops through the predecessors of a successor activity,
        'tests to see if the predecessor is a FS or SS relationship,
        'and returns the latest date that is the later of the predecessors
        'early finish plus the successors fs lag or the predecessors
        'early start plus the successors ss lag.

        Dim pTask As cTask
        Dim pRelationship As cRelationship
        Dim pMaxFinishPlusLag As DateTime = DateTime.MinValue
        Dim SS_FS_Date As DateTime
        Dim PredID As Long
        Dim PostedPlannedProgress As DateTime
        Dim LagToAdd As Integer
        Dim TaskNumRemainingDays As Integer
        Dim TaskNumCompleteDays As Integer
        Dim pLagDays As Integer
        Dim pRemainingLagDays As Integer
        Dim pDebugCircularLoop As frmErrorCircularLoop

        Dim pFlRelationship As cRelationship

        ' Only tasks in this collection are tested as predecessors. A link whose predecessor lies
        ' outside the collection never affects the result.
        For Each pTask In Me.mTaskList

            PredID = pTask.ID

            For Each pRelationship In pSuccessor.TaskRelationships.RelationsList
                pFlRelationship = pRelationship
                If pFlRelationship.PredecessorID = PredID Then

                    If pFlRelationship.RelationShipType = eRelationType.FinishToStart Then
                        ' if pred complete use early start rather than early finish.
                        If (pTask.Completed) Then
                            PostedPlannedProgress = pTask.EarlyStart
                            SS_FS_Date = PostedPlannedProgress
                        Else
                            ' The FS base is the successor's next date after the predecessor's
                            ' early finish. The lag is then applied with the successor's date
                            ' arithmetic.
                            PostedPlannedProgress = pSuccessor.NextDateFromDate(pTask.EarlyFinish.Date)
                            LagToAdd = CInt(pFlRelationship.LagDays)
                            If pTask.Started Then
                                TaskNumRemainingDays = CInt(pTask.DurationRemainingDays)
                                ' A negative FS lag cannot pull the successor back further than
                                ' the predecessor's remaining duration. For example, with 3
                                ' remaining days and a lag of -5, the date is moved back 3 days
                                ' from the day after the early finish, not 5.
                                If LagToAdd < (-1 * TaskNumRemainingDays) Then
                                    SS_FS_Date = pSuccessor.GetDateFromDateAndDuration(PostedPlannedProgress, -1 * TaskNumRemainingDays)
                                Else
                                    SS_FS_Date = pSuccessor.GetDateFromDateAndDuration(PostedPlannedProgress, LagToAdd)
                                End If
                            Else
                                SS_FS_Date = pSuccessor.GetDateFromDateAndDuration(PostedPlannedProgress, LagToAdd)
                            End If
                        End If

                    ElseIf pFlRelationship.RelationShipType = eRelationType.StartToStart Then
                        If pTask.Completed Then
                            'if pred complete use early start
                            PostedPlannedProgress = pTask.EarlyStart
                            SS_FS_Date = PostedPlannedProgress
                        Else
                            ' Even for an SS link to an unfinished predecessor, the base stays the
                            ' predecessor's early start. Only the lag is reduced for work already
                            ' done.
                            PostedPlannedProgress = pTask.EarlyStart
                            If pTask.Started Then
                                'Only the part of the lag not yet covered by completed days remains.
                                TaskNumCompleteDays = CInt(pTask.DurationCompleteDays)
                                pLagDays = CInt(pFlRelationship.LagDays)
                                ' For a started predecessor, only the part of the SS lag not
                                ' already covered by completed days still applies. With a lag of 5
                                ' and 2 complete days, the date is 3 days after the early start.
                                ' With a lag of 2 and 4 complete days, the result is -2, so the
                                ' early start itself is used.
                                pRemainingLagDays = pLagDays - TaskNumCompleteDays
                                If pRemainingLagDays > 0 Then
                                    SS_FS_Date = pSuccessor.GetDateFromDateAndDuration(PostedPlannedProgress, pRemainingLagDays)
                                Else
                                    SS_FS_Date = PostedPlannedProgress
                                End If
                            Else
                                SS_FS_Date = pSuccessor.GetDateFromDateAndDuration(PostedPlannedProgress, CInt(pFlRelationship.LagDays))
                            End If
                        End If

                    Else
                        ' Link types other than FS and SS yield Date.MinValue, so they never raise
                        ' the maximum.
                        SS_FS_Date = DateTime.MinValue
                    End If

                    ' The result is the latest constraint over all matching links. If no link
                    ' matches, Date.MinValue is returned, and callers must read that as "no
                    ' predecessor constraint".
                    If SS_FS_Date > pMaxFinishPlusLag Then
                        pMaxFinishPlusLag = SS_FS_Date
                    End If

                ElseIf pRelationship.PredecessorID = pSuccessor.ID And pRelationship.Successor.ID = PredID Then
                    'Circular relationship
                    mProject.ProjChart.TaskHoverWindow.Hide()
                    pDebugCircularLoop = New frmErrorCircularLoop
                    pDebugCircularLoop.mLoopPath = pRelationship.PredecessorID.ToString & "," & pRelationship.Successor.ID.ToString
                    pDebugCircularLoop.ShowDialog()
                    ' The flag is only ever set to True here and never cleared, so the caller must
                    ' reset it before each call.
                    bCircularLoop = True
                    Exit For
                End If

                pRelationship = Nothing
            Next pRelationship

            If bCircularLoop Then
                Exit For

            End If

        Next pTask

        MaxEfPlusFsLagOrEsPlusSsLag = pMaxFinishPlusLag

    End Function

    Public Function CriticalMaxEfPlusFsLagOrEsPlusSsLag(ByVal pSuccessor As cTask) As Date
        'This function loops through the predecessors of a successor activity,
        'tests to see if the predecessor is a FS or SS relationship,
        'and returns the latest date that is the later of the predecessors
        'early finish plus the successors fs lag or the predecessors critical early start
        'plus the successors ss lag.

        Dim pTask As cTask
        Dim pRelationship As cRelationship
        Dim pMaxFinishPlusLag As DateTime = DateTime.MinValue
        Dim pFS_SS_Date As DateTime
        Dim PredID As Long
        Dim pStartDate As DateTime

        Dim pFlRelationship As cRelationship

        For Each pTask In Me.mTaskList

            PredID = pTask.ID

            For Each pRelationship In pSuccessor.TaskRelationships.RelationsList
                pFlRelationship = pRelationship
                If pFlRelationship.PredecessorID = PredID Then

                    If pFlRelationship.RelationShipType = eRelationType.FinishToStart Then
                        'If the predecessor is complete use critical start date rather than critical finish.
                        If (pTask.Completed) Then
                            pStartDate = pTask.CriticalEarlyStart
                        Else
                            ' The critical pass steps in calendar days through AddDays, not
                            ' through the successor's calendar. For example, a critical early
                            ' finish on the 10th with a lag of 2 gives the 13th, whatever the
                            ' working days are.
                            pStartDate = pTask.CriticalEarlyFinish.Date.AddDays(1)
                        End If

                        pFS_SS_Date = pStartDate.AddDays(pFlRelationship.LagDays)

                    ElseIf pFlRelationship.RelationShipType = eRelationType.StartToStart Then
                        ' The SS date here is built from CriticalEarlyStart plus the lag, with no
                        ' adjustment for started or completed work.
                        pFS_SS_Date = pTask.CriticalEarlyStart.AddDays(pFlRelationship.LagDays)
                    Else
                        pFS_SS_Date = DateTime.MinValue
                    End If

                    If pFS_SS_Date > pMaxFinishPlusLag Then
                        pMaxFinishPlusLag = pFS_SS_Date
                    End If
                End If

                pRelationship = Nothing
            Next pRelationship
        Next pTask

        CriticalMaxEfPlusFsLagOrEsPlusSsLag = pMaxFinishPlusLag

    End Function
    Public Function MaxFinishPlusFsLagOrStartPlusSsLag(ByVal pSuccessor As cTask, ByRef bCircularLoop As Boolean) As Date
        'This function loops through the predecessors of a successor activity,
        'tests to see if the predecessor is a FS or SS relationship,
        'and returns the latest date that is the later of the predecessors
        'actual finish plus the successors fs lag or the predecessors start
        'plus the successors ss lag.

        Dim pTask As cTask
        Dim pRelationship As cRelationship
        Dim pMaxFinishPlusLag As DateTime = DateTime.MinValue
        Dim SS_FS_Date As DateTime
        Dim PredID As Long
        Dim pDebugCircularLoop As frmErrorCircularLoop

        Dim pFlRelationship As cRelationship

        'These variables are used a temp last date planned work completed
        'to account for late started tasksl
        Dim TaskNumCompleteDays As Integer
        Dim TaskNumRemainingDays As Integer
        Dim FsPostedPlannedProgress As DateTime
        Dim SsPostedPlannedProgress As DateTime
        Dim LagToAdd As Integer

        For Each pTask In Me.mTaskList

            PredID = pTask.ID

            For Each pRelationship In pSuccessor.TaskRelationships.RelationsList
                pFlRelationship = pRelationship
                If pFlRelationship.PredecessorID = PredID Then
                    ' The remaining days and the lag are read for every matching link, before the
                    ' link type is known.
                    TaskNumRemainingDays = CInt(pTask.DurationRemainingDays)
                    LagToAdd = CInt(pFlRelationship.LagDays)

                    If pFlRelationship.RelationShipType = eRelationType.FinishToStart Then
                        ' if pred complete use start date rather than finish.
                        If (pTask.Completed) Then
                            SS_FS_Date = pTask.Start
                            FsPostedPlannedProgress = SS_FS_Date
                        Else
                            ' When integrity is enforced, the enforced early finish replaces
                            ' Finish as the base for FS links.
                            If pTask.EnforcedIntegrityFlag Then
                                ' The day after the finish is taken through the successor's
                                ' NextDateFromDate, so the successor's own date rules decide the
                                ' next day.
                                FsPostedPlannedProgress = pSuccessor.NextDateFromDate(pTask.EnforcedEarlyFinish.Date)
                            Else
                                FsPostedPlannedProgress = pSuccessor.NextDateFromDate(pTask.Finish.Date)
                            End If
                            If pTask.Started Then
                                If LagToAdd < (-1 * TaskNumRemainingDays) Then
                                    SS_FS_Date = pSuccessor.GetDateFromDateAndDuration(FsPostedPlannedProgress, -1 * TaskNumRemainingDays)
                                Else
                                    SS_FS_Date = pSuccessor.GetDateFromDateAndDuration(FsPostedPlannedProgress, LagToAdd)
                                End If
                            Else
                                SS_FS_Date = pSuccessor.GetDateFromDateAndDuration(FsPostedPlannedProgress, LagToAdd)

                            End If

                        End If

                    ElseIf pFlRelationship.RelationShipType = eRelationType.StartToStart Then
                        If pTask.Completed Then
                            'if pred complete use start date rather than early start
                            SS_FS_Date = pTask.Start
                            SsPostedPlannedProgress = SS_FS_Date
                        Else
                            ' When integrity is enforced, the enforced early start replaces Start
                            ' as the base for SS links.
                            If pTask.EnforcedIntegrityFlag Then
                                SsPostedPlannedProgress = pTask.EnforcedEarlyStart
                            Else
                                SsPostedPlannedProgress = pTask.Start
                            End If
                            If pTask.Started Then
                                'Set number of planned complete days for the task.
                                TaskNumCompleteDays = CInt(pTask.DurationCompleteDays)
                                If LagToAdd = 0 Then
                                    SS_FS_Date = SsPostedPlannedProgress
                                ElseIf LagToAdd < 0 Then

                                    ' For a started predecessor, a negative SS lag is shifted
                                    ' forward by the completed days. A lag of -2 with 3 complete
                                    ' days becomes 1 day after the start date.
                                    If (LagToAdd < TaskNumCompleteDays) Then
                                        LagToAdd = LagToAdd + TaskNumCompleteDays
                                    End If
                                    SS_FS_Date = pSuccessor.GetDateFromDateAndDuration(SsPostedPlannedProgress, LagToAdd)
                                Else
                                    ' A positive SS lag shorter than the completed days is raised
                                    ' to the completed days. A lag of 2 with 5 complete days
                                    ' becomes 5.
                                    If LagToAdd < TaskNumCompleteDays Then
                                        'Implemented so ALAP tasks with a last day of work the project update day after the project update day
                                        'allow SS lags to be 0 without bumping the progress to the update day
                                        LagToAdd = TaskNumCompleteDays
                                    End If
                                    SS_FS_Date = pSuccessor.GetDateFromDateAndDuration(SsPostedPlannedProgress, LagToAdd)
                                End If
                            Else
                                ' For a predecessor that has not started, the full lag is applied
                                ' from the start date.
                                SS_FS_Date = pSuccessor.GetDateFromDateAndDuration(SsPostedPlannedProgress, CInt(pFlRelationship.LagDays))
                            End If

                        End If

                    Else
                        SS_FS_Date = DateTime.MinValue
                    End If

                    If SS_FS_Date > pMaxFinishPlusLag Then
                        pMaxFinishPlusLag = SS_FS_Date
                    End If

                ElseIf pRelationship.PredecessorID = pSuccessor.ID And pRelationship.Successor.ID = PredID Then
                    'Circular relationship
                    mProject.ProjChart.TaskHoverWindow.Hide()
                    pDebugCircularLoop = New frmErrorCircularLoop
                    pDebugCircularLoop.mLoopPath = pRelationship.PredecessorID.ToString & "," & pRelationship.Successor.ID.ToString
                    pDebugCircularLoop.ShowDialog()
                    bCircularLoop = True
                    Exit For
                End If

                pRelationship = Nothing
            Next pRelationship

            If bCircularLoop Then
                Exit For

            End If

        Next pTask

        MaxFinishPlusFsLagOrStartPlusSsLag = pMaxFinishPlusLag

    End Function

    Public Function NotScheduledTasksWhosePredecessorsAreAllEsScheduled() As colTasks
        'This function returns a collection of 
        'not scheduled tasks with all Es scheduled predecessors.

        Dim pTask As cTask
        Dim pTasksWP_AS_ES_Scheduled As colTasks = New colTasks(mProject)
        Dim pDate As Date = Date.MaxValue

        Dim pPredecessorColTasks As colTasks
        For Each pTask In mTaskList
            With pTask
                ' Date.MinValue marks an early start that was never set. It is overwritten here
                ' with Date.MaxValue so the next test treats both values as "not scheduled". This
                ' call therefore changes EarlyStart on every unscheduled task it visits.
                If .EarlyStart = Date.MinValue Then
                    .EarlyStart = pDate
                End If

                If .EarlyStart = pDate Then
                    pPredecessorColTasks = .Predecessors.Predecessors_Any_SS_FS(.ID, .TaskRelationships)
                    ' A task with no SS/FS predecessors gets an empty collection back. The empty
                    ' collection reports all starts scheduled, so such tasks are returned on the
                    ' first call.
                    If pPredecessorColTasks.AllTasksEsAreScheduled() Then
                        pTasksWP_AS_ES_Scheduled.Add(pTask, False)
                    End If
                End If
            End With
        Next pTask

        NotScheduledTasksWhosePredecessorsAreAllEsScheduled = pTasksWP_AS_ES_Scheduled

    End Function

    Private Function Predecessors_Any_SS_FS(ByVal pTaskID As Long, ByVal pLinks As colRelationships) As colTasks
        'This function loops through the tasks and collectes the Tasks tasks with any SS_FS relationship.

        Dim pRelationship As cRelationship
        Dim pTask As cTask
        Dim pSS_FS_PredecessorTasks As colTasks = New colTasks(mProject)
        Dim pPredTasksEncounteredList = New SortedList(Of String, cRelationship)

        For Each pTask In Me.mTaskList
            For Each pRelationship In pLinks.RelationsList
                With pRelationship
                    If .Successor.ID = pTaskID And .Predecessor.ID = pTask.ID Then
                        'Select black of links for current task A only.
                        If .RelationShipType = eRelationType.StartToStart Or .RelationShipType = eRelationType.FinishToStart Then
                            pSS_FS_PredecessorTasks.Add(pTask, False)
                            ' Each predecessor task is added at most once. Jumping past the
                            ' remaining links keeps a task with several links to the same
                            ' successor from being listed twice.
                            GoTo BailOut
                        ElseIf .RelationShipType = eRelationType.FinishToFinish Or .RelationShipType = eRelationType.StartToFinish Then
                            ' FF and SF links count only when the predecessor's own chain is not
                            ' circular. The encountered list is shared by every check within this
                            ' call.
                            If pTask.Predecessors.IsPredecessorsCircular(pPredTasksEncounteredList, pRelationship) = False Then
                                pSS_FS_PredecessorTasks.Add(pTask, False)
                                GoTo BailOut
                            End If
                        End If
                    End If
                End With
            Next pRelationship
BailOut:
        Next pTask

        Predecessors_Any_SS_FS = pSS_FS_PredecessorTasks
    End Function

    Private Function Successors_Any_SS_FS(ByVal pTaskID As Long, ByVal pLinks As colRelationships) As colTasks
        'This function loops through the tasks and collectes the Tasks tasks with any SS_FS relationship.

        Dim pRelationship As cRelationship
        Dim pTask As cTask
        Dim pSS_FS_SuccessorTasks As colTasks = New colTasks(mProject)
        Dim pPredTasksEncounteredList = New SortedList(Of String, cRelationship)

        For Each pTask In Me.mTaskList
            For Each pRelationship In pLinks.RelationsList
                With pRelationship
                    If .Successor.ID = pTask.ID And .Predecessor.ID = pTaskID Then
                        'Select balck of links for current task A only.
                        If .RelationShipType = eRelationType.FinishToFinish Or .RelationShipType = eRelationType.StartToFinish Then
                            pSS_FS_SuccessorTasks.Add(pTask, False)
                            GoTo BailOut
                        ElseIf .RelationShipType = eRelationType.StartToStart Or .RelationShipType = eRelationType.FinishToStart Then
                            If pTask.Successors.IsSuccessorCircular(pPredTasksEncounteredList, pRelationship) = False Then
                                pSS_FS_SuccessorTasks.Add(pTask, False)
                                GoTo BailOut
                            End If
                        End If
                    End If
                End With
            Next pRelationship
BailOut:
        Next pTask

        Successors_Any_SS_FS = pSS_FS_SuccessorTasks
    End Function

    Public Function NotScheduledCriticalTasksWhosePredecessorsAreAllEsScheduled() As colTasks
        'This function returns a collection of 
        'not critically scheduled tasks with all critical Es scheduled predecessors.

        Dim pTask As cTask
        Dim pTasksWP_AS_ES_Scheduled As colTasks = New colTasks(mProject)
        Dim pDate As Date = Date.MaxValue

        For Each pTask In mTaskList
            ' This is the same sentinel swap as in the non-critical version, applied to
            ' CriticalEarlyStart.
            If pTask.CriticalEarlyStart = Date.MinValue Then
                pTask.CriticalEarlyStart = pDate
            End If
            ' A task is returned only while its critical early start is unset and every
            ' predecessor, of any link type, has a critical early start.
            If pTask.CriticalEarlyStart = pDate Then
                If pTask.Predecessors.AllCriticalTasksEsAreScheduled() Then
                    pTasksWP_AS_ES_Scheduled.Add(pTask, False)
                End If
            End If
        Next pTask

        NotScheduledCriticalTasksWhosePredecessorsAreAllEsScheduled = pTasksWP_AS_ES_Scheduled

    End Function

    Public Function AllTasksEsAreScheduled() As Boolean
        'Returns False if any task of this collection has no early start yet.
        Dim pDate As Date = Date.MaxValue
        Dim pTask As cTask

        For Each pTask In mTaskList
            ' This rewrites EarlyStart from Date.MinValue to Date.MaxValue as a side effect. After
            ' any call, an unset start always reads as Date.MaxValue.
            If pTask.EarlyStart = Date.MinValue Then
                pTask.EarlyStart = pDate
            End If
            If pTask.EarlyStart = pDate Then
                Return False
            End If
        Next pTask

        ' An empty collection returns True. A task with no relevant predecessors therefore counts
        ' as ready for the forward pass.
        Return True
    End Function

    Public Function AllCriticalTasksEsAreScheduled() As Boolean
        'Returns False if any task of this collection has no critical early start yet.
        Dim pDate As Date = Date.MaxValue
        Dim pTask As cTask

        For Each pTask In mTaskList
            If pTask.CriticalEarlyStart = Date.MinValue Then
                pTask.CriticalEarlyStart = pDate
            End If
            If pTask.CriticalEarlyStart = pDate Then
                Return False
            End If
        Next pTask

        Return True
    End Function
End Class
