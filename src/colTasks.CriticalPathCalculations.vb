' Works out which tasks form the critical and near‑critical paths and drives the backward (late
' start/finish) pass over a task collection. Every predecessor and successor list is itself a
' colTasks, so most methods recurse through those lists, and each nested instance has its own
' copies of fields such as mCriticalPathMinCumulativeFloat. Late dates use sentinels:
' Date.MaxValue on LateStart or CriticalLateStart means not yet scheduled, and Date.MinValue on a
' finish means unset. ClearLateStartFinish sets these sentinels, the SetLsLf methods seed tasks
' with no successors, and the NotScheduled methods then return the tasks whose successors all have
' late starts.
Imports System.IO
Imports System.Xml.Serialization
Imports System.Xml.XPath

Partial Public Class colTasks
    Implements IComparer(Of String)

#Region "New Critical Path Calcs"

    ''' <summary>
    ''' Treats each task here as a predecessor of pLatestEarlyStartTask. It measures the task‑day
    ''' gap between the start date the task drives and that successor's early start, then adds the
    ''' float back to project start found by PathToStartWithMinEFES2. It returns the smallest total,
    ''' or Single.MaxValue when no task yields a driving date. One lCircularRelations list goes to
    ''' every nested call, so the whole walk shares one record of links.
    ''' </summary>
    Private Function GetMinEfEsPathFloat(ByVal pProjStartDate As Date, ByVal pLatestEarlyStartTask As cTask) As Single
        Dim lMinFloat As Single = Single.MaxValue
        Dim lNonCriticalTasksOnCriticalpath As Boolean = False
        Dim lCumFloat As Single = 0
        Dim lPathFloat As Single
        Dim lCircularRelations As New SortedList(Of String, cRelationship)
        For Each lTask As cTask In mTaskList
            With lTask
                If Not .Critical Then
                    lNonCriticalTasksOnCriticalpath = True
                End If
                Dim lMaxESDate As Date = .MaxESForSuccRelativeToPred2(pLatestEarlyStartTask, lCircularRelations)
                ' Date.MinValue means the task gave no driving date for this successor, so the
                ' task is skipped and cannot lower the minimum.
                If lMaxESDate > Date.MinValue Then
                    ' A zero gap means this predecessor's driving date falls on the successor's
                    ' early start, so the predecessor is marked critical.
                    lPathFloat = .TaskDaysBetweenDates(lMaxESDate.Date, pLatestEarlyStartTask.EarlyStart)
                    If lPathFloat = 0 Then
                        .Critical = True
                    End If
                    pLatestEarlyStartTask.SetMinESCriticalFloat(lPathFloat)
                    ' Adds this link's float to the successor's downstream cumulative float and
                    ' keeps the result only if it is lower, so a task reached from several
                    ' successors keeps its smallest value. Example: link 2 plus successor 3 gives
                    ' 5, and a task already holding 4 keeps 4.
                    lCumFloat = lPathFloat + pLatestEarlyStartTask.CriticalPathCumlativeFloat
                    If lCumFloat < .CriticalPathCumlativeFloat Then .CriticalPathCumlativeFloat = lCumFloat
                    Dim lPredPathFLoat As Single = .Predecessors.PathToStartWithMinEFES2(lTask, lNonCriticalTasksOnCriticalpath, pProjStartDate, lCircularRelations)
                    ' Total path float is the float from this task back to project start plus the
                    ' gap to the successor.
                    .CriticalPathTotalFloat = lPredPathFLoat + lPathFloat
                    If .CriticalPathTotalFloat < lMinFloat Then lMinFloat = .CriticalPathTotalFloat
                End If
            End With
        Next lTask
        Return lMinFloat
    End Function

    ''' <summary>
    ''' A recursive backward walk that, for each task related to pSuccessor, accumulates float
    ''' toward project start. A branch is followed only while its cumulative float is no greater
    ''' than this collection's mCriticalPathMinCumulativeFloat, which is lowered as it goes.
    ''' Branches with more float are pruned and their total float is set to Single.MaxValue. The
    ''' return value is the smallest path float found.
    ''' </summary>
    Private Function PathToStartWithMinEFES(ByVal pSuccessor As cTask, ByRef pNonCriticalTasksOnCriticalPath As Boolean, _
    ByVal pProjStartdate As Date) As Single
        Dim lFloat As Single
        Dim lCumFloat As Single = 0
        Dim lMinFloat As Single = Single.MaxValue
        Dim lPathFloat As Single = 0
        ' An empty collection returns Single.MaxValue, which never lowers a caller's minimum.
        If mTasks.Count = 0 Then Return Single.MaxValue
        For Each lTask As cTask In mTaskList
            With lTask

                If Not .Critical Then
                    ' This ByRef flag is only ever set to True here, never cleared, so it reports
                    ' whether any visited task was not critical.
                    pNonCriticalTasksOnCriticalPath = True
                End If
                Dim lMaxESDate As Date = .MaxESForSuccRelativeToPred(pSuccessor)
                If lMaxESDate > Date.MinValue Then

                    lFloat = .TaskDaysBetweenDates(lMaxESDate.Date, pSuccessor.EarlyStart)
                    pSuccessor.SetMinESCriticalFloat(lFloat)
                    lCumFloat = lFloat + pSuccessor.CriticalPathCumlativeFloat

                    If lCumFloat < .CriticalPathCumlativeFloat Then .CriticalPathCumlativeFloat = lCumFloat
                    ' Pruning test: ties still pass, so equally good paths are all explored.
                    If lCumFloat <= mCriticalPathMinCumulativeFloat Then
                        mCriticalPathMinCumulativeFloat = lCumFloat
                        If .Predecessors.Count > 0 Then
                            ' Recurses with this task as the new successor so the walk continues
                            ' toward project start.
                            lPathFloat = .Predecessors.PathToStartWithMinEFES(lTask, pNonCriticalTasksOnCriticalPath, pProjStartdate)
                            If lPathFloat < .CriticalPathTotalFloat Then .CriticalPathTotalFloat = lPathFloat
                        Else
                            ' A task with no predecessors starts a path, so its float to the start
                            ' is the task days from the project start to its early start. Example:
                            ' 3 days plus cumulative 2 gives path float 5.
                            lFloat = .TaskDaysBetweenDates(pProjStartdate, .EarlyStart)
                            lPathFloat = lFloat + lCumFloat
                            If lPathFloat < .CriticalPathTotalFloat Then .CriticalPathTotalFloat = lCumFloat + lFloat
                        End If
                        If lPathFloat < lMinFloat Then lMinFloat = lPathFloat
                    Else
                        ' Marks the task as off every best path found so far.
                        .CriticalPathTotalFloat = Single.MaxValue
                    End If
                Else
                    'No Predecessors
                    If .Predecessors.Count = 0 Then
                        ' With no driving date, a task without predecessors still records a total
                        ' from its start gap plus the successor's cumulative float, but this value
                        ' does not feed lMinFloat.
                        lFloat = .TaskDaysBetweenDates(pProjStartdate, .EarlyStart)
                        lPathFloat = lFloat + pSuccessor.CriticalPathCumlativeFloat
                        If lPathFloat < .CriticalPathTotalFloat Then .CriticalPathTotalFloat = lPathFloat
                    End If
                End If
            End With
        Next
        Return lMinFloat
    End Function

    ''' <summary>
    ''' Same walk as PathToStartWithMinEFES, except pPathLinks goes to MaxESForSuccRelativeToPred2
    ''' and to each recursive call, so every level shares one link list.
    ''' </summary>
    Private Function PathToStartWithMinEFES2(ByVal pSuccessor As cTask, ByRef pNonCriticalTasksOnCriticalPath As Boolean, _
                                            ByVal pProjStartdate As Date, _
                                            ByVal pPathLinks As SortedList(Of String, cRelationship)) As Single
        Dim lFloat As Single
        Dim lCumFloat As Single = 0
        Dim lMinFloat As Single = Single.MaxValue
        Dim lPathFloat As Single = 0
        If mTasks.Count = 0 Then Return Single.MaxValue
        For Each lTask As cTask In mTaskList
            With lTask

                If Not .Critical Then
                    pNonCriticalTasksOnCriticalPath = True
                End If
                Dim lMaxESDate As Date = .MaxESForSuccRelativeToPred2(pSuccessor, pPathLinks)
                If lMaxESDate > Date.MinValue Then

                    lFloat = .TaskDaysBetweenDates(lMaxESDate.Date, pSuccessor.EarlyStart)
                    pSuccessor.SetMinESCriticalFloat(lFloat)
                    lCumFloat = lFloat + pSuccessor.CriticalPathCumlativeFloat

                    If lCumFloat < .CriticalPathCumlativeFloat Then .CriticalPathCumlativeFloat = lCumFloat
                    ' The same pruning rule, applied against this nested collection's own
                    ' threshold.
                    If lCumFloat <= mCriticalPathMinCumulativeFloat Then
                        mCriticalPathMinCumulativeFloat = lCumFloat
                        If .Predecessors.Count > 0 Then
                            lPathFloat = .Predecessors.PathToStartWithMinEFES2(lTask, pNonCriticalTasksOnCriticalPath, pProjStartdate, pPathLinks)
                            If lPathFloat < .CriticalPathTotalFloat Then .CriticalPathTotalFloat = lPathFloat
                        Else
                            lFloat = .TaskDaysBetweenDates(pProjStartdate, .EarlyStart)
                            lPathFloat = lFloat + lCumFloat
                            If lPathFloat < .CriticalPathTotalFloat Then .CriticalPathTotalFloat = lCumFloat + lFloat
                        End If
                        If lPathFloat < lMinFloat Then lMinFloat = lPathFloat
                    Else
                        .CriticalPathTotalFloat = Single.MaxValue
                    End If
                Else
                    'No Predecessors
                    If .Predecessors.Count = 0 Then
                        lFloat = .TaskDaysBetweenDates(pProjStartdate, .EarlyStart)
                        lPathFloat = lFloat + pSuccessor.CriticalPathCumlativeFloat
                        If lPathFloat < .CriticalPathTotalFloat Then .CriticalPathTotalFloat = lPathFloat
                    End If
                End If
            End With
        Next
        Return lMinFloat
    End Function

    ''' <summary>
    ''' The walk only ever lowers this field, so a caller must raise it before a new walk or paths
    ''' will be pruned against an old minimum.
    ''' </summary>
    Public Property CriticalPathMinCumlativeFloat() As Single
        Get
            Return mCriticalPathMinCumulativeFloat
        End Get
        Set(ByVal value As Single)
            mCriticalPathMinCumulativeFloat = value
        End Set
    End Property

    ''' <summary>
    ''' Picks the task with the lowest TotalSlack, or the first one on a tie because the test is
    ''' strict. It marks that task and every one of its direct successors critical. An empty list
    ''' does nothing.
    ''' </summary>
    Private Sub SetTaskWithCriticalSuccThatHasMinTotalSlack()
        Dim lLatestTask As cTask = Nothing
        Dim lMinTotalSlack As Single = Single.MaxValue
        For Each lTask As cTask In mTaskList
            If lTask.TotalSlack < lMinTotalSlack Then
                lLatestTask = lTask
                lMinTotalSlack = lTask.TotalSlack
            End If
        Next lTask
        If lLatestTask IsNot Nothing Then
            lLatestTask.Critical = True
            lLatestTask.Successors.SetCriticalTasks()
        End If
    End Sub

    ''' <summary>
    ''' Collects the tasks whose successor chain reaches a critical task, as judged by
    ''' HasCriticalSuccessor.
    ''' </summary>
    Private Function GetTasksWithCriticalSucc() As colTasks
        Dim lCriticalTasks As New colTasks(mProject)
        For Each ltask As cTask In mTaskList
            If ltask.Successors.HasCriticalSuccessor Then
                lCriticalTasks.Add(ltask, False)
            End If
        Next ltask
        Return lCriticalTasks
    End Function
    ''' <summary>
    ''' Marks as critical each given task whose successor chain ends at a critical task finishing on
    ''' the project end day, using OnCriticalPath.
    ''' </summary>
    Private Function CriticalPathBridge(ByVal pCriticalTasks As colTasks) As Boolean
        Dim lNewCriticalTasks As New colTasks(mProject)
        For Each ltask As cTask In pCriticalTasks.TaskList
            If ltask.Successors.OnCriticalPath Then
                ltask.Critical = True
            End If
        Next ltask
    End Function


    ''' <summary>
    ''' Every branch inside the loop returns, so the first task in mTaskList decides the result.
    ''' That task returns True if it is critical, or if its own successors recursively report a
    ''' critical successor. Along the way the largest TotalSlack seen is recorded in
    ''' mMaxTotalSlackToCriticalSuccessor.
    ''' </summary>
    Private Function HasCriticalSuccessor() As Boolean
        If mTasks.Count = 0 Then Return False

        ' Starting at Single.MinValue lets the first task's slack always replace it.
        mMaxTotalSlackToCriticalSuccessor = Single.MinValue
        For Each ltask As cTask In mTaskList
            With ltask
                If .TotalSlack > mMaxTotalSlackToCriticalSuccessor Then
                    mMaxTotalSlackToCriticalSuccessor = ltask.TotalSlack
                End If
                If .Critical Then
                    Return True
                ElseIf .Successors.Count = 0 Then
                    Return False
                ElseIf .Successors.Count > 0 Then
                    If .Successors.HasCriticalSuccessor Then
                        ' Carries the deeper level's larger slack up so the top caller sees the
                        ' maximum along the chain.
                        If mMaxTotalSlackToCriticalSuccessor < .Successors.mMaxTotalSlackToCriticalSuccessor Then
                            mMaxTotalSlackToCriticalSuccessor = .Successors.mMaxTotalSlackToCriticalSuccessor
                        End If
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If

            End With
        Next ltask
    End Function

    ''' <summary>
    ''' Recursive function to set all criticwal tasses for complete projrct
    ''' </summary>
    Private Function OnCriticalPath() As Boolean
        ' Follows the first task's successor chain down to a task with no successors. The result
        ' is True only if that end task finishes late on the project end day and is critical. On
        ' the way back each task on that chain is flagged critical. Example: in A→B, B ends on the
        ' end day and is critical, so A is flagged and True is returned.
        If mTasks.Count = 0 Then Return False

        For Each ltask As cTask In mTaskList
            With ltask
                If .Successors.Count = 0 And .LateFinish.Date = Project.ProjectEndDay.DayDate Then
                    'Last Task on Proj End Day
                    If .Critical Then
                        Return True
                    Else
                        Return False
                    End If
                ElseIf .Successors.Count > 0 Then
                    If .Successors.OnCriticalPath Then
                        .Critical = True
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If

            End With
        Next ltask
    End Function
#End Region

    ''' <summary>
    ''' Clears every critical flag, then keeps only the tasks that share the lowest TotalSlack and
    ''' flags them. Example: slacks 3, 1, 1, 5 give the two tasks with 1.
    ''' </summary>
    Function GetCriticalTasks() As colTasks
        Dim lCriticalTasks As New colTasks(mProject)
        Dim lTotSlack As Single
        Dim lCriticalTotSlack As Single
        lCriticalTotSlack = Single.MaxValue
        For Each lTask As cTask In mTaskList
            lTotSlack = lTask.TotalSlack
            lTask.Critical = False
            If lTotSlack < lCriticalTotSlack Then
                lCriticalTasks.Clear()
                lCriticalTasks.Add(lTask, False)
                lCriticalTotSlack = lTotSlack
            ElseIf lTotSlack = lCriticalTotSlack And lTotSlack <> Single.MaxValue Then
                lCriticalTasks.Add(lTask, False)
            End If
        Next
        lCriticalTasks.SetCriticalTasks()
        ' GetNearCriticalTasks2 uses this stored minimum as its threshold.
        mCriticalTotalSlack = lCriticalTotSlack
        Return lCriticalTasks
    End Function

    ''' <summary>
    ''' Loop thru all tasks and set critical all Non-criticaal tasks in the Critical path and near critical path.
    ''' </summary>
    ''' <param name="pNearDays">Threshold of days to be flagged as a near critical path.  Add this value to MinTotalSlack of the Critical Path to get the total slack threshold used here.</param>
    ''' <returns>Returns NULL</returns>
    Function GetNearCriticalTasks2(ByVal pNearDays As Integer) As colTasks
        CalculateCriticalPath()
        For Each ltask As cTask In mTaskList
            If Not ltask.Critical Then
                ' Example: critical slack 2 and pNearDays 3 mean slack 5 gives 5−3=2≤2 and is
                ' flagged, while slack 6 is not.
                If ltask.TotalSlack - pNearDays <= mCriticalTotalSlack Then
                    ltask.Critical = True
                End If
            End If
        Next ltask
        Return Nothing
    End Function

    ''' <summary>
    ''' Moves tasks that are unstarted, not frozen and not user‑restricted onto their early dates,
    ''' and records the old dates in the chart's undo list.
    ''' </summary>
    Public Sub EnforceIntgrityUpdateStartWithEsEfForTasks()
        For Each lTask As cTask In mTaskList
            With lTask
                If .ActualStart = Date.MinValue And Not .Frozen And Not .UserRestricted Then
                    ' These sentinel values mean early dates were never computed, so the task is
                    ' left alone.
                    If Not .EarlyStart = Date.MaxValue And Not .EarlyFinish = Date.MinValue Then
                        ' Both the start and the finish must differ from the early dates, so a
                        ' task where only one differs is left alone.
                        If Not .EarlyStart = .Start And Not .EarlyFinish = .Finish Then
                            ' Old dates are saved before being overwritten so the undo entry holds
                            ' the originals.
                            Dim lStart As Date = .Start
                            Dim lFinish As Date = .Finish
                            .Start = .EarlyStart
                            .Finish = .EarlyFinish
                            .ImpactedTask = True
                            Me.mProject.ProjChart.mUndoList.Add(.ID, lStart, lFinish, .ChartRow.ChartRowNumber)
                        End If
                    End If
                End If
            End With
        Next lTask
    End Sub

    ''' <summary>
    ''' Flags every task in this collection, such as a successor list or the lowest‑slack set.
    ''' </summary>
    Sub SetCriticalTasks()
        For Each lTask As cTask In mTaskList
            lTask.Critical = True
        Next lTask
    End Sub

    ''' <summary>
    ''' Widens mCriticalTotalSlackMax and mCriticalTotalSlackMin over the critical tasks. Neither
    ''' field is reset here, so the range grows across calls.
    ''' </summary>
    Private Function GetCriticalTotalSlackMax() As Single
        For Each lTask As cTask In mTaskList
            If lTask.Critical Then
                If lTask.TotalSlack > mCriticalTotalSlackMax Then mCriticalTotalSlackMax = lTask.TotalSlack
                If lTask.TotalSlack < mCriticalTotalSlackMin Then mCriticalTotalSlackMin = lTask.TotalSlack
            End If
        Next lTask
    End Function

    ''' <summary>
    ''' This function will calc the max and min total slack of tasks in a critical path.
    ''' </summary>
    ''' <param name="pFloat">Max total slack for the critical paths.</param>
    Public Sub SetCriticalTasks(ByVal pFloat As Single)
        For Each lTask As cTask In mTaskList
            ' Example: with pFloat 0, only tasks whose path total float is 0 or less are flagged
            ' and counted in the slack range.
            If lTask.CriticalPathTotalFloat <= pFloat Then
                If lTask.TotalSlack > mCriticalTotalSlackMax Then mCriticalTotalSlackMax = lTask.TotalSlack
                If lTask.TotalSlack < mCriticalTotalSlackMin Then mCriticalTotalSlackMin = lTask.TotalSlack
                lTask.Critical = True
            End If
        Next lTask
    End Sub


    ''' <summary>
    ''' Sentinels are set so later min and max comparisons replace them, and so LateStart =
    ''' Date.MaxValue marks a task as unscheduled.
    ''' </summary>
    Public Sub ClearLateStartFinish()
        Dim lMaxDate As Date = Date.MaxValue
        Dim lMinDate As Date = Date.MinValue
        For Each lTask As cTask In mTaskList
            With lTask
                .LateStart = lMaxDate
                .LateFinish = lMinDate
                .CriticalLateStart = lMaxDate
                .CriticalLateFinish = lMinDate
            End With
        Next lTask
    End Sub

    ''' <summary>
    ''' Tasks with no successors are where the backward pass starts, so their late dates are set
    ''' from EfMax.
    ''' </summary>
    Public Sub SetLsLfForTasksWithNoSuccsToEfMax()
        Dim lMaxDate As Date = EfMax()
        For Each lTask As cTask In mTaskList
            With lTask
                If .Successors.Count = 0 Then
                    .LsLfSet(lMaxDate)
                End If
            End With
        Next lTask
    End Sub

    ''' <summary>
    ''' Same seeding as SetLsLfForTasksWithNoSuccsToEfMax, but it returns the seeded tasks and logs
    ''' each one when critical‑path debugging is on.
    ''' </summary>
    Private Function SetLsLfForTasksWithNoSuccsToEfMax2() As colTasks
        Dim lTasks As New colTasks(mProject)
        Dim lMaxDate As Date = EfMax()
        For Each lTask As cTask In mTaskList
            With lTask
                If .Successors.Count = 0 Then
                    .LsLfSet(lMaxDate)
                    If MainModule.DebugCriticalPath Then
                        MainModule.CriticalPathLogMessage(MainModule.CriticalPathLogFileName, "-----Set LS LF for Activity with No Successors - Task:" & .ID.ToString & _
                                                          "   LS:" & .LateStart.ToShortDateString & "   LF:" & .LateFinish.ToShortDateString)
                    End If
                    lTasks.Add(lTask, False)
                End If
            End With
        Next lTask
        Return lTasks
    End Function


    Public Sub CriticalSetLsLfForTasksWithNoSuccsToEfMax()
        Dim lMaxDate As Date = EfMax()
        Dim lTime As TimeSpan = lMaxDate.TimeOfDay
        Dim lCritExtendedFinish As New Date(863990000000) '#11:59:59 PM#
        ' Pushes the seed date to the end of the time of day in lCritExtendedFinish. Example: an
        ' EfMax of 5 PM becomes that day at the extended time, while a value already at or past it
        ' is unchanged.
        If lTime < lCritExtendedFinish.TimeOfDay Then
            Dim lNewMax As Date = lMaxDate.Date
            lMaxDate = lNewMax.Add(lCritExtendedFinish.TimeOfDay)
        End If
        For Each lTask As cTask In mTaskList
            With lTask
                If .Successors.Count = 0 Then
                    .CriticalLsLfSet(lMaxDate)
                End If
            End With
        Next lTask
    End Sub

    ''' <summary>
    ''' Returns the next backward‑pass frontier: tasks without a late start whose successors, from
    ''' Successors_Any_SS_FS, all have one.
    ''' </summary>
    Function NotScheduledTasksWhoseSuccessorsAreAllLsScheduled() As colTasks
        Dim lTasks As New colTasks(mProject)
        Dim lMaxDate As Date = Date.MaxValue
        For Each lTask As cTask In mTaskList
            With lTask
                ' A Date.MinValue late start is treated as unset and changed to Date.MaxValue so
                ' one test covers both cases.
                If .LateStart = Date.MinValue Then
                    .LateStart = lMaxDate
                End If
                If .LateStart = lMaxDate Then
                    Dim lSuccessors As colTasks = .Successors.Successors_Any_SS_FS(.ID, .TaskRelationships)
                    If lSuccessors.AllTasksLsAreScheduled Then
                        lTasks.Add(lTask, False)
                    End If
                End If
            End With
        Next lTask
        Return lTasks
    End Function

    ''' <summary>
    ''' Critical counterpart of NotScheduledTasksWhoseSuccessorsAreAllLsScheduled, using
    ''' CriticalLateStart and checking every successor.
    ''' </summary>
    Public Function NotScheduledCriticalTasksWhoseSuccessorsAreAllLsScheduled() As colTasks
        Dim lTasks As New colTasks(Me.mProject)
        Dim lMaxDate As Date = Date.MaxValue
        For Each lTask As cTask In mTaskList
            With lTask
                If .CriticalLateStart = Date.MinValue Then
                    .CriticalLateStart = lMaxDate
                End If
                If .CriticalLateStart = lMaxDate Then
                    If lTask.Successors.CriticalAllTasksLsAreScheduled Then
                        lTasks.Add(lTask, False)
                    End If
                End If
            End With
        Next lTask
        Return lTasks
    End Function

    ''' <summary>
    ''' Searches forward from pSuccessorID for a chain of links that returns to pStartPredecessorID.
    ''' pPathLinks records visited relation IDs so no link is followed twice, and entries are never
    ''' removed.
    ''' </summary>
    Private Function HasCircularPathToPredecessor(ByVal pStartPredecessorID As Long, ByVal pSuccessorID As Long, ByVal pPathLinks As SortedList(Of String, cRelationship)) As Boolean
        ' The start predecessor appearing directly in this collection already closes a loop.
        If mTasks.ContainsKey(pStartPredecessorID) Then
            Return True
        Else
            For Each lTask As cTask In mTaskList
                For Each lRelation As cRelationship In lTask.TaskRelationships.RelationsList
                    If Not pPathLinks.ContainsKey(lRelation.ID) Then
                        If lRelation.Predecessor.ID = pSuccessorID Then
                            If lRelation.SuccessorID = pStartPredecessorID Then
                                Return True
                            ElseIf lRelation.SuccessorID = lTask.ID Then
                                pPathLinks.Add(lRelation.ID, lRelation)
                                If lTask.Successors.HasCircularPathToPredecessor(pStartPredecessorID, lTask.ID, pPathLinks) Then
                                    Return True
                                End If
                            End If
                        End If
                    End If
                Next lRelation
            Next lTask
            Return False
        End If
    End Function
    ''' <summary>
    ''' Mirror of HasCircularPathToPredecessor: walks predecessor links looking for a chain back to
    ''' pStartSuccessorID.
    ''' </summary>
    Private Function HasCircularPathToSuccessor(ByVal pStartSuccessorID As Long, ByVal pPredecessorID As Long, ByVal pPathLinks As SortedList(Of String, cRelationship)) As Boolean
        If mTasks.ContainsKey(pStartSuccessorID) Then
            Return True
        Else
            For Each lTask As cTask In mTaskList
                For Each lRelation As cRelationship In lTask.TaskRelationships.RelationsList
                    If Not pPathLinks.ContainsKey(lRelation.ID) Then
                        If lRelation.Successor.ID = pPredecessorID Then
                            If lRelation.PredecessorID = pStartSuccessorID Then
                                Return True
                            ElseIf lRelation.PredecessorID = lTask.ID Then
                                pPathLinks.Add(lRelation.ID, lRelation)
                                If lTask.Predecessors.HasCircularPathToSuccessor(pStartSuccessorID, lTask.ID, pPathLinks) Then
                                    Return True
                                End If
                            End If
                        End If
                    End If
                Next lRelation
            Next lTask
            Return False
        End If
    End Function

    ''' <summary>
    ''' Adds pLink to the path and returns True if it was already there. It then recurses into each
    ''' relation of each task's predecessor list, and links stay in pPathLinks after returning.
    ''' </summary>
    Function IsPredecessorsCircular(ByVal pPathLinks As SortedList(Of String, cRelationship), ByVal pLink As cRelationship) As Boolean
        If pPathLinks.Count = 0 Then
            pPathLinks.Add(pLink.ID, pLink)
        Else
            Dim lKeyFound As Boolean = pPathLinks.ContainsKey(pLink.ID)
            If lKeyFound Then
                Return True
            Else
                pPathLinks.Add(pLink.ID, pLink)
            End If
        End If
        For Each lTask As cTask In mTaskList
            For Each lRelation As cRelationship In lTask.TaskRelationships.RelationsList
                If lTask.Predecessors.IsPredecessorsCircular(pPathLinks, lRelation) Then
                    Return True
                End If
            Next lRelation
        Next lTask
        Return False
    End Function
    Function IsSuccessorCircular(ByVal pPathLinks As SortedList(Of String, cRelationship), ByVal pLink As cRelationship) As Boolean
        If pPathLinks.Count = 0 Then
            pPathLinks.Add(pLink.ID, pLink)
        Else
            Dim lKeyFound As Boolean = pPathLinks.ContainsKey(pLink.ID)
            If lKeyFound Then
                Return True
            Else
                pPathLinks.Add(pLink.ID, pLink)
            End If
        End If
        For Each lTask As cTask In mTaskList
            For Each lRelation As cRelationship In lTask.TaskRelationships.RelationsList
                ' Only relations where the task is the predecessor are followed, so the walk runs
                ' downstream.
                If lRelation.PredecessorID = lTask.ID AndAlso lTask.Successors.IsSuccessorCircular(pPathLinks, lRelation) Then
                    Return True
                End If
            Next lRelation
        Next lTask
        ' Backtracks by removing the link, so a link reached through two separate branches that do
        ' not loop is not reported as circular.
        pPathLinks.Remove(pLink.ID)
        Return False
    End Function

    ''' <summary>
    ''' Returns False if any task still has the Date.MaxValue sentinel, and True for an empty
    ''' collection.
    ''' </summary>
    Function AllTasksLsAreScheduled() As Boolean
        Dim lMaxDate As Date = Date.MaxValue
        For Each lTask As cTask In mTaskList
            With lTask
                If .LateStart = lMaxDate Then
                    Return False
                End If
            End With
        Next lTask
        Return True
    End Function

    ''' <summary>
    ''' Returns true of all tasks in the class has a CriticalLateStart date.  
    ''' </summary>
    Function CriticalAllTasksLsAreScheduled() As Boolean
        Dim lMaxDate As Date = Date.MaxValue
        For Each lTask As cTask In mTaskList
            With lTask
                ' As a side effect, Date.MinValue is changed to Date.MaxValue before the
                ' unscheduled test. An empty collection returns True.
                If .CriticalLateStart = Date.MinValue Then
                    .CriticalLateStart = lMaxDate
                End If
                If .CriticalLateStart = lMaxDate Then
                    Return False
                End If
            End With
        Next lTask
        Return True
    End Function


End Class
