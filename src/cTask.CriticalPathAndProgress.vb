' Computes the critical-path dates, slack and float of a task, and keeps chart dates consistent
' across linked tasks. The critical early start and finish come from the task's preliminary start
' and from its start-to-finish and finish-to-finish predecessors. The Set* routines then turn
' early, late and critical dates into slack or float values. DateOverlap and RelatedTask decide
' whether two tasks collide on a chart row. The Chart*Integrity, free-slack and zero-free-slack
' routines recurse through predecessors or successors. They move each task through its
' relationship, flag it as impacted and log its old dates to the chart's undo list before moving
' on. The progress methods set actual dates and completed minutes for a chosen calendar day.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class cTask

#Region "Critical Path Variables"
    'critical path variables
    'Critical Path Calculations - primarily for Schedule Impact Analysis
    'Critical task dates are reflective of last date of the float path
    ' calculate critical path schedule for this task

    Public Sub CriticalSetEsEfFromESpOrPred(ByVal pESp As Date)
        'critical dates calculated from preliminary start (not saved in xml), otherwise known as Early Start Unmodified (ESp)
        'previous task preliminary dates are used for the concurrent tasks

        Dim lDurationRemaining As Single = DurationRemainingDays
        ' Despite its name, this holds a finish date: the ESp plus the remaining duration less one
        ' day, later raised to the latest finish any predecessor forces.
        Dim lDateStart As Date
        Dim lDateTest As Date

        ' With pESp on day 10 and 5 days remaining, the candidate finish is day 14; a fractional
        ' remaining duration keeps its fraction as a time of day until the .Date calls below strip
        ' it.
        If pESp > Date.MinValue Then
            lDateStart = pESp.AddDays(lDurationRemaining - 1)
        Else
            ' MinValue means the preliminary start sets no bound, so only predecessors can set the
            ' finish.
            lDateStart = Date.MinValue
        End If

        'find greatest Finish from preliminary dates to get successor ES
        For Each lPredTask As cTask In mPredecessors.TaskList
            ' Each predecessor is matched against every relationship of this task by ID, so
            ' several links to the same predecessor are all weighed and the latest finish wins;
            ' link types other than SF and FF give MinValue and never raise the date.
            For Each lPredTaskRelationship As cRelationship In mTaskRelationships.RelationsList
                With lPredTaskRelationship
                    If .Predecessor.ID = lPredTask.ID Then
                        Select Case .RelationShipType
                            Case eRelationType.StartToFinish
                                ' Start-to-finish: this task must finish the day before the
                                ' predecessor's critical start, shifted by the lag; a predecessor
                                ' starting on day 20 with lag 2 gives a finish of day 21.
                                lDateTest = lPredTask.CriticalEarlyStart.AddDays(-1).AddDays(.LagDays)
                            Case eRelationType.FinishToFinish
                                ' Finish-to-finish: the predecessor's critical finish day, without
                                ' its time, plus the lag.
                                lDateTest = lPredTask.CriticalEarlyFinish.Date.AddDays(.LagDays)
                            Case Else
                                lDateTest = Date.MinValue
                        End Select
                        ' Keeps the latest finish so far.
                        If lDateTest > lDateStart Then
                            lDateStart = lDateTest
                        End If
                    End If
                End With
            Next
        Next
        'convert date to the date of the start of a task that is concurrent to predecessor
        If lDateStart > Date.MinValue Then
            ' Walks back from the finish to the start: a finish on day 21 with 5 days remaining
            ' gives a start on day 17, so the task runs concurrently with what drives its finish.
            lDateTest = lDateStart.Date.AddDays(-(lDurationRemaining - 1))
        Else
            lDateTest = Date.MinValue
        End If
        ' The critical start is never earlier than the preliminary start's day; with no ESp and no
        ' usable predecessors both values are MinValue.
        If lDateTest > pESp.Date Then
            mCriticalEarlyStart = lDateTest
        Else
            mCriticalEarlyStart = pESp.Date
        End If

        ' Adding 0.99999 days puts the finish just before midnight, so the bar covers the whole
        ' last day. A completed task finishes on its start day. Otherwise the finish comes from
        ' the driving finish date, even when the start was held at pESp.
        If Completed Then
            mCriticalEarlyFinish = mCriticalEarlyStart.AddDays(0.99999)
        Else
            mCriticalEarlyFinish = lDateStart.Date.AddDays(0.99999)
        End If
    End Sub

    ''' <summary>
    ''' EnforceIntgrityUpdateStartWithEsEfForTask treats MaxValue here as not computed and will not
    ''' move the task.
    ''' </summary>
    Public Property EnforcedEarlyStart() As Date
        Get
            EnforcedEarlyStart = mEnforcedEarlyStart
        End Get
        Set(ByVal Value As Date)
            mEnforcedEarlyStart = Value
        End Set
    End Property

    ''' <summary>
    ''' EnforceIntgrityUpdateStartWithEsEfForTask treats MinValue here as not computed.
    ''' </summary>
    Public Property EnforcedEarlyFinish() As Date
        Get
            EnforcedEarlyFinish = mEnforcedEarlyFinish
        End Get
        Set(ByVal Value As Date)
            mEnforcedEarlyFinish = Value
        End Set
    End Property

    ''' <summary>
    ''' Hands the work to the successor collection; nothing on this task changes here.
    ''' </summary>
    Public Sub EnforceIntegrityFlagForSuccessors()
        mSuccessors.EnforceIntegrityFlagForSuccessors()
    End Sub

    Public Property EnforcedIntegrityFlag() As Boolean
        Get
            EnforcedIntegrityFlag = mEnforceIntegrityFlag
        End Get
        Set(ByVal Value As Boolean)
            mEnforceIntegrityFlag = Value
        End Set
    End Property

    Public Property EarlyStart() As Date
        Get
            EarlyStart = mEarlyStart
        End Get
        Set(ByVal Value As Date)
            mEarlyStart = Value
        End Set
    End Property

    Public Property EarlyFinish() As Date
        Get
            EarlyFinish = mEarlyFinish
        End Get
        Set(ByVal Value As Date)
            mEarlyFinish = Value
        End Set
    End Property

    Public Property ImportCalendarID() As Integer
        Get
            ImportCalendarID = mImportCalendarID
        End Get
        Set(ByVal Value As Integer)
            mImportCalendarID = Value
        End Set
    End Property

    Public Property LateStart() As Date
        Get
            LateStart = mLateStart
        End Get
        Set(ByVal Value As Date)
            mLateStart = Value
        End Set
    End Property

    Public Property LateFinish() As Date
        Get
            LateFinish = mLateFinish
        End Get
        Set(ByVal Value As Date)
            mLateFinish = Value
        End Set
    End Property

    Public Property CriticalEarlyStart() As Date
        Get
            CriticalEarlyStart = mCriticalEarlyStart
        End Get
        Set(ByVal Value As Date)
            mCriticalEarlyStart = Value
        End Set
    End Property

    Public Property CriticalEarlyFinish() As Date
        Get
            CriticalEarlyFinish = mCriticalEarlyFinish
        End Get
        Set(ByVal Value As Date)
            mCriticalEarlyFinish = Value
        End Set
    End Property

    'critical path variables
    'CPStartLate - last start of the float within critical path string
    Public Property CriticalLateStart() As Date
        Get
            CriticalLateStart = mCriticalLateStart
        End Get
        Set(ByVal Value As Date)
            mCriticalLateStart = Value
        End Set
    End Property

    'critical path variables
    'Finish of the last task within critical path string
    Public Property CriticalLateFinish() As Date
        Get
            CriticalLateFinish = mCriticalLateFinish
        End Get
        Set(ByVal Value As Date)
            mCriticalLateFinish = Value
        End Set
    End Property

    'early duration
    Public ReadOnly Property EarlyDuration() As Integer
        Get
            ' DateDiff with "d" counts calendar-day boundaries and ignores times, so a start and
            ' finish on the same day give 0.
            EarlyDuration = VB.DateAndTime.DateDiff("d", mEarlyStart, mEarlyFinish)
        End Get
    End Property

    'late duration
    Public ReadOnly Property LateDuration() As Integer
        Get
            LateDuration = VB.DateAndTime.DateDiff("d", mLateStart, mLateFinish)
        End Get
    End Property

    'critical path variables
    Public ReadOnly Property CriticalDuration() As Integer
        Get
            ' Positive when the early window spans more calendar days than the late window.
            CriticalDuration = EarlyDuration - LateDuration
        End Get
    End Property

    '   +-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+
#End Region

    ''' <summary>
    ''' Total slack is set to Single.MaxValue when the late start or early start is missing, and
    ''' also for completed tasks, so such tasks never look critical. Work-time tasks count calendar
    ''' work days between early and late start and subtract one: a count of 3 gives slack 2.
    ''' Elapsed-time tasks use whole days of the time span, so 2.5 days gives 2.
    ''' </summary>
    Public Sub SetTotalSlack()
        If mLateStart > Date.MinValue And mEarlyStart < Date.MaxValue Then
            Dim lDays As Integer
            Dim lSpan As TimeSpan
            If Completed Then
                mTotalSlack = Single.MaxValue
            Else
                If mDurationType = eDurationType.WorkTime Then
                    lDays = CInt(mProject.ProjSpan.WorkDaysBetweenDates(mTaskCalendarZid, mEarlyStart, mLateStart, 0))
                    mTotalSlack = lDays - 1
                Else
                    lSpan = mLateStart.Subtract(mEarlyStart)
                    lDays = lSpan.Days
                    mTotalSlack = lDays
                End If
            End If
        Else
            mTotalSlack = Single.MaxValue
        End If
    End Sub

    ''' <summary>
    ''' Same rules as SetTotalSlack, but on critical dates and always in elapsed whole days, with no
    ''' work calendar.
    ''' </summary>
    Public Sub SetCriticalSlack()
        If mCriticalLateStart > Date.MinValue And mCriticalEarlyStart < Date.MaxValue Then
            If Completed Then
                mCriticalSlack = Single.MaxValue
            Else
                Dim lDays As Integer = mCriticalLateStart.Subtract(mCriticalEarlyStart).Days
                mCriticalSlack = lDays
            End If
        Else
            mCriticalSlack = Single.MaxValue
        End If
    End Sub

    ''' <summary>
    ''' Writes the same total-slack field as SetTotalSlack, so whichever runs last sets the value.
    ''' Float is the inclusive work-day count from early start to late finish minus the work
    ''' duration: 10 days with a 7-day duration gives 3. Missing dates give 0 here, not MaxValue.
    ''' </summary>
    Public Sub SetTotalFloat()
        If mLateFinish > Date.MinValue And mEarlyStart < Date.MaxValue Then
            Dim lDays As Integer = mProject.ProjSpan.WorkDaysBetweenDatesInclusive(mTaskCalendarZid, mEarlyStart, mLateFinish)
            Dim lFloat As Single = lDays - WorkDurationDays
            mTotalSlack = lFloat
        Else
            mTotalSlack = 0
        End If
    End Sub

    ''' <summary>
    ''' Writes the critical-slack field shared with SetCriticalSlack. It uses elapsed days: early
    ''' start on day 10 and late finish late on day 20 give 10 days, so a duration of 8 leaves float
    ''' 2. Missing dates give 0.
    ''' </summary>
    Public Sub SetCriticalFloat()
        If mCriticalLateFinish > Date.MinValue And mCriticalEarlyStart < Date.MaxValue Then
            Dim lDays As Integer = mCriticalLateFinish.Subtract(mCriticalEarlyStart).Days
            Dim lFloat As Single = lDays - DurationDays
            mCriticalSlack = lFloat
        Else
            mCriticalSlack = 0
        End If
    End Sub

    ''' <summary>
    ''' Widens the other task by the gap on both sides, then reports an overlap if this task starts
    ''' inside that window or spans either of its edges. With gap 1, a task on days 10 to 12 blocks
    ''' days 9 to 13, so a start on day 13 overlaps. Comparisons include time of day. Any error is
    ''' printed and the property returns False.
    ''' </summary>
    Public ReadOnly Property DateOverlap(ByVal oTask As cTask, ByVal pDalreliaTasksDateMinGap As Integer) As Boolean
        Get
            On Error GoTo ErrorHandler
            Dim lFinish, lStart, lTaskFinish, lTaskStart As Date
            With oTask
                lStart = Start
                lFinish = Finish
                If Not (pDalreliaTasksDateMinGap > 0) Then
                    lTaskStart = .Start
                    lTaskFinish = .Finish
                Else
                    lTaskStart = .Start.AddDays(-pDalreliaTasksDateMinGap)
                    lTaskFinish = .Finish.AddDays(pDalreliaTasksDateMinGap)
                End If
                If (lStart >= lTaskStart And lStart <= lTaskFinish) Or (lStart <= lTaskStart And lFinish >= lTaskStart) Or (lStart <= lTaskFinish And lFinish >= lTaskFinish) Then
                    DateOverlap = True
                Else
                    ' The compared value is a midnight date, so only a start with no time of day
                    ' can count as connected.
                    If mProperties.ForceNewRowOnConnectedTaskNoRelation Then
                        ' The day after the other task's raw finish plus the gap counts as
                        ' connected. A related task at that position keeps the default of
                        ' False.
                        If lStart = .Finish.Date.AddDays(1 + pDalreliaTasksDateMinGap) Then
                            If Not RelatedTask(oTask) Then
                                DateOverlap = True
                            End If
                        Else
                            DateOverlap = False
                        End If
                    Else
                        DateOverlap = False
                    End If
                End If
            End With
            Exit Property
ErrorHandler:
            Debug.Print("cProjectTask:DateOverlap - " & Err.Description)
            Err.Clear()
        End Get
    End Property

    ''' <summary>
    ''' Looks for the task by ID first in the predecessors and then in the successors, skipping a
    ''' list that is Nothing and stopping at the first match.
    ''' </summary>
    Public Function RelatedTask(ByVal pTask As cTask) As Boolean
        Dim lRelated As Boolean
        Dim lTask As cTask
        If mPredecessors IsNot Nothing Then
            For Each lTask In mPredecessors.TaskList
                If lTask.ID = pTask.ID Then
                    lRelated = True
                    Exit For
                End If
            Next
        End If
        If Not lRelated And mSuccessors IsNot Nothing Then
            For Each lTask In mSuccessors.TaskList
                If lTask.ID = pTask.ID Then
                    lRelated = True
                    Exit For
                End If
            Next
        End If
        Return lRelated
    End Function

    ''' <summary>
    ''' Exact Date equality, so a midnight start does not connect to a finish stamped 23:59:59 on
    ''' the day before.
    ''' </summary>
    Public ReadOnly Property ConnectsToPrevTask(ByVal pPrevTask As cTask) As Boolean
        Get
            On Error GoTo ErrorHandler
            If Start = pPrevTask.Finish Then
                Return True
            End If
            Return False
ErrorHandler:
            Debug.Print("cProjectTask:ConnectsToPrevTask - " & Err.Description)
            Err.Clear()
        End Get
    End Property

    ''' <summary>
    ''' A missing ID, or an error such as an unset predecessor list, is printed and returns False.
    ''' </summary>
    Public ReadOnly Property IsPredecessor(ByVal pUniqueID As Long) As Boolean
        Get
            On Error GoTo ErrorHandler
            For Each lTask As cTask In mPredecessors.TaskList
                If lTask.ID = pUniqueID Then
                    Return True
                End If
            Next
            Exit Property
ErrorHandler:
            Debug.Print("cProjectTask:IsPredecessor - " & Err.Description)
            Err.Clear()
        End Get
    End Property

    ''' <summary>
    ''' Same as IsPredecessor, but searches the successor list.
    ''' </summary>
    Public ReadOnly Property IsSuccessor(ByVal pUniqueID As Long) As Boolean
        Get
            On Error GoTo ErrorHandler
            For Each lTask As cTask In mSuccessors.TaskList
                If lTask.ID = pUniqueID Then
                    Return True
                End If
            Next
            Exit Property
ErrorHandler:
            Debug.Print("cProjectTask:IsSuccessor - " & Err.Description)
            Err.Clear()
        End Get
    End Property

    Public Property TaskRow() As Integer
        Get
            TaskRow = mTaskRow
        End Get
        Set(ByVal Value As Integer)
            mTaskRow = Value
        End Set
    End Property

    Public Property DwgXStart() As Double
        Get
            DwgXStart = mDwgXStart
        End Get
        Set(ByVal Value As Double)
            mDwgXStart = Value
        End Set
    End Property

    Public Property DwgXEnd() As Double
        Get
            DwgXEnd = mDwgXEnd
        End Get
        Set(ByVal Value As Double)
            mDwgXEnd = Value
        End Set
    End Property

    Public Property TaskLineYLoc() As Single
        Get
            TaskLineYLoc = mTaskLineYLoc
        End Get
        Set(ByVal Value As Single)
            mTaskLineYLoc = Value
            ' Also sets the line's top edge: the center less half the line height, with integer
            ' division applied before the subtraction, so a center of 100 and a height of 15 give
            ' 93.
            mYLoc = CInt(mTaskLineYLoc - mProperties.TaskLineHeightPixels \ 2)
        End Set
    End Property

    Public Property TaskLineStartRect() As Rectangle
        Get
            TaskLineStartRect = mTaskLineStartRect
        End Get
        Set(ByVal Value As Rectangle)
            mTaskLineStartRect = Value
        End Set
    End Property

    Public Property TaskLineStartFillRect() As RectangleF
        Get
            TaskLineStartFillRect = mTaskLineStartFillRect
        End Get
        Set(ByVal Value As RectangleF)
            mTaskLineStartFillRect = Value
        End Set
    End Property

    Public Property TaskLineEndRect() As Rectangle
        Get
            TaskLineEndRect = mTaskLineEndRect
        End Get
        Set(ByVal Value As Rectangle)
            mTaskLineEndRect = Value
        End Set
    End Property

    Public Property TaskLineEndFillRect() As RectangleF
        Get
            TaskLineEndFillRect = mTaskLineEndFillRect
        End Get
        Set(ByVal Value As RectangleF)
            mTaskLineEndFillRect = Value
        End Set
    End Property

    Public ReadOnly Property BandYLoc() As Integer
        Get
            On Error GoTo ErrorHandler
            ' If this fails, for instance with no band assigned, the error is printed and 0 is
            ' returned.
            Return mBand.BandYLocCenter
ErrorHandler:
            Debug.Print("cProjectTask:BandYLoc - " & Err.Description)
            Err.Clear()
        End Get
    End Property

    ''' <summary>
    ''' Walks upstream through the predecessors and skips user-restricted ones. Completed
    ''' predecessors are skipped only when the flag asks for it, and started ones unless moves of
    ''' started tasks are allowed. Deeper calls always pass False for that flag, so only the first
    ''' level applies it. A False from any deeper call stops the walk and is passed up.
    ''' </summary>
    Public Function ChartMaintainPredecessorIntegrity(ByVal pProject As cDalreliaProject, ByVal pAllowStartedTaskMove As Boolean, Optional ByVal pExcludeID As Long = 0, Optional ByVal pIgnoreCompletedTasksForStartedTasks As Boolean = False) As Boolean
        Dim lStart, lFinish As Date
        For Each lPredTask As cTask In Predecessors.TaskList
            With lPredTask
                If Not .UserRestricted Then
                    If .ActualFinish = Date.MinValue Or Not pIgnoreCompletedTasksForStartedTasks Then
                        If .ActualStart = Date.MinValue Or pAllowStartedTaskMove Then
                            For Each lRelationship As cRelationship In GetPredecessorRelationships(.ID).RelationsList
                                If lRelationship IsNot Nothing Then
                                    ' The excluded ID is the task the recursion came from, so a
                                    ' link leading straight back to it is reported instead of
                                    ' followed.
                                    If Not (.ID = pExcludeID) Then
                                        If Not .Frozen Then
                                            ' Old dates are captured before the relationship moves
                                            ' the predecessor, so the undo entry holds the prior
                                            ' position.
                                            lStart = .Start
                                            lFinish = .Finish
                                            ' A movable predecessor is followed further up only if
                                            ' it actually moved; a frozen one is never moved but
                                            ' is always passed through, so tasks beyond it are
                                            ' still checked.
                                            If lRelationship.MaintainPredecessorIntegrity() Then
                                                .ImpactedTask = True
                                                pProject.ProjChart.mUndoList.Add(.ID, lStart, lFinish, .ChartRow.ChartRowNumber)
                                                If Not .ChartMaintainPredecessorIntegrity(pProject, pAllowStartedTaskMove, mID, False) Then
                                                    Return False
                                                End If
                                            End If
                                        Else
                                            If Not .ChartMaintainPredecessorIntegrity(pProject, pAllowStartedTaskMove, mID, False) Then
                                                Return False
                                            End If
                                        End If
                                    Else
                                        MsgBox("Potential Circular Relationship:" & vbCrLf & "Pred Activity:" & .ID & "-" & .Name & vbCrLf & "Succ Activity:" & mID & "-" & mName, MsgBoxStyle.Information)
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If
            End With
        Next
        Return True
    End Function

    ''' <summary>
    ''' Mirrors ChartMaintainPredecessorIntegrity downstream: each successor the relationship moves
    ''' is flagged, logged for undo and then walked in turn, with this task excluded in the deeper
    ''' calls. Frozen successors are passed through unmoved.
    ''' </summary>
    Public Function ChartMaintainSuccessorIntegrity(ByVal pProject As cDalreliaProject, ByVal pAllowStartedTaskMove As Boolean, Optional ByVal pExcludeID As Long = 0, Optional ByVal pIgnoreCompletedTasksForStartedTasks As Boolean = False) As Boolean
        Dim lStart, lFinish As Date
        For Each lSuccTask As cTask In Successors.TaskList
            With lSuccTask
                If Not .UserRestricted Then
                    If .ActualFinish = Date.MinValue Or Not pIgnoreCompletedTasksForStartedTasks Then
                        If .ActualStart = Date.MinValue Or pAllowStartedTaskMove Then
                            For Each lRelationship As cRelationship In GetSuccessorRelationships(.ID).RelationsList
                                If Not (.ID = pExcludeID) Then
                                    If lRelationship IsNot Nothing Then
                                        If Not .Frozen Then
                                            lStart = .Start
                                            lFinish = .Finish
                                            If lRelationship.MaintainSuccessorIntegrity() Then
                                                .ImpactedTask = True
                                                pProject.ProjChart.mUndoList.Add(.ID, lStart, lFinish, .ChartRow.ChartRowNumber)
                                                If Not .ChartMaintainSuccessorIntegrity(pProject, pAllowStartedTaskMove, mID, False) Then
                                                    Return False
                                                End If
                                            End If
                                        Else
                                            If Not .ChartMaintainSuccessorIntegrity(pProject, pAllowStartedTaskMove, mID, False) Then
                                                Return False
                                            End If
                                        End If
                                    End If
                                Else
                                    MsgBox("Potential Circular Relationship:" & vbCrLf & "Pred Activity:" & mID & "-" & mName & vbCrLf & "Succ Activity:" & .ID & "-" & .Name, MsgBoxStyle.Information)
                                End If
                            Next
                        End If
                    End If
                End If
            End With
        Next
        Return True
    End Function

    ''' <summary>
    ''' Pulls each eligible successor back through its relationship and logs it for undo if it
    ''' moved. It recurses into every successor, moved or not, and ignores what the deeper calls
    ''' return. A completed successor is not skipped unless it also started before moves of started
    ''' tasks were forbidden.
    ''' </summary>
    Public Function RemoveSuccessorsFreeSlack(ByVal pProject As cDalreliaProject, ByVal pAllowStartedTaskMove As Boolean, Optional ByVal pExcludeID As Long = 0) As Boolean
        Dim lStart, lFinish As Date
        For Each lSuccTask As cTask In Successors.TaskList
            With lSuccTask
                If Not .UserRestricted Then
                    If .ActualStart = Date.MinValue Or pAllowStartedTaskMove Then
                        For Each lRelationship As cRelationship In GetSuccessorRelationships(.ID).RelationsList
                            If Not (.ID = pExcludeID) Then
                                If lRelationship IsNot Nothing Then
                                    If Not .Frozen Then
                                        lStart = .Start
                                        lFinish = .Finish
                                        If lRelationship.RemoveSuccessorFreeSlack() Then
                                            .ImpactedTask = True
                                            pProject.ProjChart.mUndoList.Add(.ID, lStart, lFinish, .ChartRow.ChartRowNumber)
                                        End If
                                        .RemoveSuccessorsFreeSlack(pProject, pAllowStartedTaskMove, mID)
                                    Else
                                        .RemoveSuccessorsFreeSlack(pProject, pAllowStartedTaskMove, mID)
                                    End If
                                End If
                            Else
                                MsgBox("Potential Circular Relationship:" & vbCrLf & "Pred Activity:" & mID & "-" & mName & vbCrLf & "Succ Activity:" & .ID & "-" & .Name, MsgBoxStyle.Information)
                            End If
                        Next
                    End If
                End If
            End With
        Next
        Return True
    End Function

    ''' <summary>
    ''' True only for a task that has started but not finished.
    ''' </summary>
    Public Function PartialComplete() As Boolean
        If mActualStart = Date.MinValue Then
            Return False
        Else
            If mActualFinish = Date.MinValue Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Public Sub EnforceIntgrityUpdateStartWithEsEfForTask()
        Dim lStopUpdate As Boolean = False
        ' Gets the preliminary start from the predecessors' finishes and FS lags, or their starts
        ' and SS lags; the callee can set lStopUpdate to keep this task's dates unchanged.
        Dim lESp As Date = mPredecessors.MaxFinishPlusFsLagOrStartPlusSsLag(Me, lStopUpdate)
        Dim lStart, lFinish As Date
        If lStopUpdate Then
            'leave the task dates as they are
        Else
            ' This must run before the checks below, which read the enforced dates it sets.
            SetEnforcedStartFinishFromEnforcedStartPrelimOrPred(lESp)
            ' Only unstarted, unfrozen and unrestricted tasks are moved, and only when both
            ' enforced dates were computed.
            If mActualStart = Date.MinValue And Not mFrozen And Not mUserRestricted Then
                If Not (mEnforcedEarlyStart = Date.MaxValue) And Not (mEnforcedEarlyFinish = Date.MinValue) Then
                    ' The task moves only when both the enforced start and the enforced finish
                    ' differ from the current ones; the old dates go to the undo list first.
                    If Not (mEnforcedEarlyStart = Start) And Not (mEnforcedEarlyFinish = Finish) Then
                        lStart = Start
                        lFinish = Finish
                        mProject.ProjChart.mUndoList.Add(mID, lStart, lFinish, mChartRow.ChartRowNumber)
                        Start = mEnforcedEarlyStart
                        Finish = mEnforcedEarlyFinish
                        mImpactedTask = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Like RemoveSuccessorsFreeSlack, but it also records each relationship it follows in the
    ''' shared sLinksIntegrityCircularCheck set. Meeting a relationship already in that set returns
    ''' True at once and ends this task's whole walk, not just that link. Nothing here clears the
    ''' set. A False from a deeper call stops the walk and is passed up.
    ''' </summary>
    Public Function EnforceSuccessorIntegrityZeroFreeSlack(ByVal pProject As cDalreliaProject, ByVal pAllowStartedTaskMove As Boolean, Optional ByVal pExcludeID As Long = 0) As Boolean
        Dim lStart, lFinish As Date
        For Each lSuccTask As cTask In Successors.TaskList
            With lSuccTask
                If Not .UserRestricted Then
                    If .ActualStart = Date.MinValue Or pAllowStartedTaskMove Then
                        For Each lRelationship As cRelationship In GetSuccessorRelationships(.ID).RelationsList
                            If Not MainModule.sLinksIntegrityCircularCheck.AddUnique(lRelationship) Then
                                Return True
                            End If
                            If Not (.ID = pExcludeID) Then
                                If lRelationship IsNot Nothing Then
                                    If Not .Frozen Then
                                        lStart = .Start
                                        lFinish = .Finish
                                        If lRelationship.EnforceSuccessorIntegrityZeroFreeSlack() Then
                                            .ImpactedTask = True
                                            pProject.ProjChart.mUndoList.Add(.ID, lStart, lFinish, .ChartRow.ChartRowNumber)
                                        End If
                                        If Not .EnforceSuccessorIntegrityZeroFreeSlack(pProject, pAllowStartedTaskMove, mID) Then
                                            Return False
                                        End If
                                    Else
                                        If Not .EnforceSuccessorIntegrityZeroFreeSlack(pProject, pAllowStartedTaskMove, mID) Then
                                            Return False
                                        End If
                                    End If
                                End If
                            Else
                                MsgBox("Potential Circular Relationship:" & vbCrLf & "Pred Activity:" & mID & "-" & mName & vbCrLf & "Succ Activity:" & .ID & "-" & .Name, MsgBoxStyle.Information)
                            End If
                        Next
                    End If
                End If
            End With
        Next
        Return True
    End Function

    ''' <summary>
    ''' Set by the integrity and slack routines here whenever they move a task; nothing in this code
    ''' clears it.
    ''' </summary>
    Public Property ImpactedTask() As Boolean
        Get
            ImpactedTask = mImpactedTask
        End Get
        Set(ByVal Value As Boolean)
            mImpactedTask = Value
        End Set
    End Property

    '   +-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+
#Region "General Progress Methods"

    ''' <summary>
    ''' Returns the task to a no-progress state. The scheduled start goes back to the start day's
    ''' date, and the modified stamp becomes today's date with no time.
    ''' </summary>
    Public Sub ClearProgress()
        'remove all progress from this task
        mActualStart = Date.MinValue
        mActualFinish = Date.MinValue

        'reset schedule start
        mScheduledStart = mStartDay.DayDate

        mDurationComplete = 0
        mProgressEndDay = Nothing

        mModified = VB.DateAndTime.Now.Date

    End Sub

    ''' <summary>
    ''' Existing actual dates are kept; a missing start takes the scheduled start, and a missing
    ''' finish takes the finish day's date.
    ''' </summary>
    Public Sub MarkProgressComplete()
        'mark progress of task as 100% complete
        If mActualStart = Date.MinValue Then
            mActualStart = mScheduledStart
        End If
        If mActualFinish = Date.MinValue Then
            mActualFinish = mFinishDay.DayDate
        End If

        ' Pushes the actual finish to 23:59:59 on its own day, so a finish at 08:00 ends at the
        ' close of that day.
        If mActualFinish.TimeOfDay < #11:59:59 PM#.TimeOfDay Then
            mActualFinish = mActualFinish.Date.Add(#11:59:59 PM#.TimeOfDay)
        End If

        mDurationComplete = mDuration
        ' Completed duration is set first, so the recomputed progress end day reflects full
        ' completion.
        SetProgressEndDay(mProject, -1)
        mModified = VB.DateAndTime.Now.Date
    End Sub

    ''' <summary>
    ''' Compares days through cCalendarDay's operators. A day before the start day clears all
    ''' progress. The start day counts one day of progress: the day's working minutes on the task
    ''' calendar for work-time tasks, or conMinutesPerDay for elapsed tasks. A milestone is also
    ''' finished on that day, at 23:59:59.
    ''' </summary>
    Public Sub MarkProgressToDate(ByVal pDay As cCalendarDay)

        If pDay < mStartDay Then
            'the growth of this bar is not started yet
            mActualStart = Date.MinValue
            mDurationComplete = 0
            mActualFinish = Date.MinValue
        ElseIf pDay = StartDay Then
            'the growth of this bar starts here
            If mActualStart = Date.MinValue Then mActualStart = mScheduledStart

            'calculate the length of this bar from the start to the corresponding minute
            If mDurationType = eDurationType.WorkTime Then
                DurationComplete = mStartDay.MinutesWorking(mTaskCalendarZid)
            Else
                DurationComplete = MainModule.conMinutesPerDay
            End If
            If mMileStone = True Then
                mActualFinish = mActualStart
                If mActualFinish.TimeOfDay < #11:59:59 PM#.TimeOfDay Then
                    mActualFinish = mActualFinish.Date.Add(#11:59:59 PM#.TimeOfDay)
                End If
            End If

        ElseIf pDay < FinishDay Then
            'this day is during the growth of the bar
            If mActualStart = Date.MinValue Then mActualStart = mScheduledStart
            ' Between the start and finish days, work-time tasks count calendar work minutes from
            ' the start day to the chosen day. Elapsed tasks add one full day of minutes to the
            ' span, so a day two days after the start counts three days.
            If mDurationType = eDurationType.WorkTime Then
                DurationComplete = mProject.ProjSpan.WorkMinutesBetween(mTaskCalendarZid, mStartDay.DayDate, pDay.DayDate)
            Else
                DurationComplete = pDay.DayDate.Subtract(mStartDay.DayDate).TotalMinutes + MainModule.conMinutesPerDay
            End If

        End If

        ' Runs after the cases above. The finish day completes the task and sets its finish to
        ' 23:59:59. Any other day clears the actual finish, including one set by the milestone
        ' branch. A day after the finish day leaves the completed minutes as they were.
        If pDay = mFinishDay Then
            'the growth of this bar has finished here
            If mActualStart = Date.MinValue Then mActualStart = mScheduledStart

            mActualFinish = mFinishDay.DayDate
            If mActualFinish.TimeOfDay < #11:59:59 PM#.TimeOfDay Then
                mActualFinish = mActualFinish.Date.Add(#11:59:59 PM#.TimeOfDay)
            End If
            mDurationComplete = mDuration
        Else
            mActualFinish = Date.MinValue
        End If

        ' Recomputes the progress end day from the values just set.
        Dim lProgressEndDay As cCalendarDay = SetProgressEndDay(mProject, -1)

        mModified = VB.DateAndTime.Now.Date

    End Sub


#End Region

End Class
