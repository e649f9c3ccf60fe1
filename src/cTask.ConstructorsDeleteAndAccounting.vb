' Creates schedule tasks, removes them again, and works out their earned-value accounting. The
' constructors set identity (an ID and a fresh GUID), the schedule days, properties, calendar,
' name text box, link collections and accounting defaults, and two of them share
' SetNewTaskDayData. Delete unwinds the task in a fixed order: links, notes, chart row, resource
' assignments, band and then project. Accounting starts in SetAccountingValues, which takes the
' planned resource value from the assignments and then calls SetEarnedValue. SetEarnedValue picks
' earned value and an accrual day by accrual method, and for Linear it spreads the values over the
' work days through SetTaskAccrualDays. The per-day amounts are added to calendar days and, when a
' dsDayAccounting is passed, to that dataset as well.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Math
Imports System.Windows.Forms
Partial Public Class cTask

    ''' <summary>
    ''' Builds a task from two calendar days. mProject and the notes collection are set here and
    ''' everything else comes from SetNewTaskDayData, so mMileStone keeps its default of False; the
    ''' task ends marked as user-modified.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pID As Long, ByVal pName As String, _
                    ByVal pStartDay As cCalendarDay, ByVal pEndDay As cCalendarDay, _
                    ByRef pProperties As cProperties)

        mProject = pProject

        mTaskNotes = New colTextBoxes(pProject)

        SetNewTaskDayData(pProject, pID, pName, pStartDay, pEndDay, pProperties)
        mModifiedByUser = True
    End Sub
    ''' <summary>
    ''' Same as the constructor above, and also stores the outline number after SetNewTaskDayData
    ''' has run.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pID As Long, ByVal pName As String, _
                ByVal pStartDay As cCalendarDay, ByVal pEndDay As cCalendarDay, _
                ByRef pProperties As cProperties, ByVal pOutlineNumber As String)

        mProject = pProject

        mTaskNotes = New colTextBoxes(pProject)

        SetNewTaskDayData(pProject, pID, pName, pStartDay, pEndDay, pProperties)
        mOutlineString = pOutlineNumber
        mModifiedByUser = True
    End Sub
    ''' <summary>
    ''' Fills identity, schedule, display, link and accounting state from two calendar days. Each
    ''' call draws a new GUID, so calling it again on an existing task replaces that task's GUID.
    ''' </summary>
    Public Sub SetNewTaskDayData(ByVal pProject As cDalreliaProject, ByVal pID As Long, ByVal pName As String, _
                ByVal pStartDay As cCalendarDay, ByVal pEndDay As cCalendarDay, _
                ByRef pProperties As cProperties)

        mID = pID
        mGUID = Guid.NewGuid()
        mName = pName
        mScheduledStart = pStartDay.DayDate
        mScheduledFinish = pEndDay.DayDate
        ' A finish earlier than 23:59:59 is moved to 23:59:59 on the same date, so a finish at
        ' midnight covers its whole last day.
        If mScheduledFinish.TimeOfDay < #11:59:59 PM#.TimeOfDay Then _
                        mScheduledFinish = mScheduledFinish.Date.Add(#11:59:59 PM#.TimeOfDay)

        ' This goes through the Properties property, and the milestone default two lines down is
        ' read from mProperties after that assignment.
        Properties = pProperties

        mProject = pProject
        ' Keeps the default object itself, whereas the milestone constructor stores a Clone of it.
        mPropertiesMileStone = mProperties.MileStoneDefault

        Me.TaskCalendar = pProperties.ClassCalendar
        mStartDay = pStartDay
        mFinishDay = pEndDay

        YLoc = 300

        mTaskName = New cTextBox(pProject, pName, Me)


        mTaskRelationships = New colRelationships(mProject)
        ' The collection names embed the ID and name: for ID 7 named "Pour" they read "--Links for
        ' Task:7-Pour", "Task:7 Preds" and "Task:7 Succs".
        mTaskRelationships.Name = "--Links for Task:" & CStr(mID) & "-" & mName
        mPredecessors = New colTasks(mProject)
        mPredecessors.Name = "Task:" & CStr(mID) & " Preds"
        mSuccessors = New colTasks(mProject)
        mSuccessors.Name = "Task:" & CStr(mID) & " Succs"

        mDurationType = pProject.PropertiesChart.ChartDefaultTaskDurationType
        mConstraintDate = Date.MinValue

        Dim lDuration As Long
        lDuration = Duration
        ' Records today's date with the time part dropped.
        mModified = Now.Date

        ' The accrual method default comes from the application settings, and SetEarnedValue and
        ' AccountingCostAccrualDate branch on it.
        mAccrualMethod = My.Settings.AccountingDefaultAccrualMethodTask

        ' The resource assignment collection is created last and is given this task as its owner.
        mResourceAssignments = New colResourceAssignments(mProject, Me)

    End Sub

    ''' <summary>
    ''' Date-based constructor. The milestone flag is set before SetNewTaskDateData runs, the name
    ''' is assigned again afterwards, and the accrual method default is applied at the end.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByRef pProperties As cProperties, ByVal pID As Long, _
                    ByVal pName As String, ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pMileStone As Boolean)


        mProject = pProject
        mTaskNotes = New colTextBoxes(pProject)

        mMileStone = pMileStone

        SetNewTaskDateData(pProject, pID, pName, pStartDate, pEndDate, pProperties)
        mName = pName

        mModifiedByUser = True

        mAccrualMethod = My.Settings.AccountingDefaultAccrualMethodTask

    End Sub


    ''' <summary>
    ''' Milestone constructor working from calendar days. It repeats the steps of SetNewTaskDayData
    ''' inline, with a few differences: a guard for an unset finish, a cloned milestone default,
    ''' predecessor and successor collections built on MainModule.CasProj, and activity work
    ''' defaults.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pID As Long, ByVal pName As String, _
                   ByVal pStartDay As cCalendarDay, ByVal pEndDay As cCalendarDay, _
                   ByRef pProperties As cProperties, ByVal pMileStone As Boolean)

        mProject = pProject
        mID = pID
        mGUID = Guid.NewGuid()
        mName = pName
        mMileStone = pMileStone
        mScheduledStart = pStartDay.DayDate
        mScheduledFinish = pEndDay.DayDate
        ' An unset finish (Date.MinValue) is left as it is, so it still compares equal to
        ' Date.MinValue rather than turning into 23:59:59 on the first day.
        If mScheduledFinish > Date.MinValue Then
            If mScheduledFinish.TimeOfDay < #11:59:59 PM#.TimeOfDay Then _
                        mScheduledFinish = mScheduledFinish.Date.Add(#11:59:59 PM#.TimeOfDay)
        End If

        mTaskNotes = New colTextBoxes(mProject)

        Properties = pProperties

        ' Stores a Clone of the milestone default, where the other constructors keep the default
        ' object itself.
        mPropertiesMileStone = mProperties.MileStoneDefault.Clone

        Me.TaskCalendar = pProperties.ClassCalendar
        mStartDay = pStartDay
        mFinishDay = pEndDay

        YLoc = 300

        mProject = pProject
        mTaskName = New cTextBox(pProject, pName, Me)


        mTaskRelationships = New colRelationships(mProject)
        mTaskRelationships.Name = "--Links for Task:" & CStr(mID) & "-" & mName
        ' The predecessor and successor collections here are built on MainModule.CasProj, not on
        ' pProject as in the other constructors.
        mPredecessors = New colTasks(MainModule.CasProj)
        mPredecessors.Name = "Task:" & CStr(mID) & " Preds"
        mSuccessors = New colTasks(MainModule.CasProj)
        mSuccessors.Name = "Task:" & CStr(mID) & " Succs"

        mDurationType = pProject.PropertiesChart.ChartDefaultTaskDurationType
        mConstraintDate = Date.MinValue

        Dim lDuration As Long
        lDuration = Duration
        mModified = Now.Date
        ' The work amount starts at mDurationDays, read right after the Duration property. The
        ' work type and work units come from the application settings.
        mActivityWorkAmount = mDurationDays

        mActivityWorkType = My.Settings.AccountingDefaultWorkType
        mActivityWorkUnits = My.Settings.AccountingDefaultWorkUnits

        mResourceAssignments = New colResourceAssignments(mProject, Me)
        mAccrualMethod = My.Settings.AccountingDefaultAccrualMethodTask

        mModifiedByUser = True

    End Sub

    ''' <summary>
    ''' Builds a task without start or finish days, so mStartDay and mFinishDay stay Nothing until
    ''' they are assigned elsewhere. mModified is not set here.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pID As Long, ByVal pName As String,
           ByVal pULX As Long, ByVal pULY As Long, ByVal pWidth As Long, ByVal pHeight As Long,
           ByRef pProperties As cProperties)


        ' Properties and TaskCalendar are assigned before mProject is set a few lines below.
        mID = pID
        mGUID = Guid.NewGuid()
        mName = pName
        Properties = pProperties

        mTaskNotes = New colTextBoxes(pProject)

        Me.TaskCalendar = pProperties.ClassCalendar
        mPropertiesMileStone = mProperties.MileStoneDefault

        mProject = pProject
        mTaskName = New cTextBox(pProject, pName, Me)

        mTaskRelationships = New colRelationships(mProject)
        mTaskRelationships.Name = "--Links for Task:" & CStr(mID) & "-" & mName
        mPredecessors = New colTasks(pProject)
        mPredecessors.Name = "Task:" & CStr(mID) & " Preds"
        mSuccessors = New colTasks(pProject)
        mSuccessors.Name = "Task:" & CStr(mID) & " Succs"

        mDurationType = pProject.PropertiesChart.ChartDefaultTaskDurationType
        mConstraintDate = Date.MinValue

        Dim lDuration As Long
        lDuration = Duration

        ' As in the milestone constructor, the work amount starts at mDurationDays after the
        ' Duration property has been read.
        mActivityWorkAmount = mDurationDays
        mActivityWorkType = My.Settings.AccountingDefaultWorkType
        mActivityWorkUnits = My.Settings.AccountingDefaultWorkUnits

        mResourceAssignments = New colResourceAssignments(mProject, Me)
        mAccrualMethod = My.Settings.AccountingDefaultAccrualMethodTask

        mModifiedByUser = True

    End Sub

    ''' <summary>
    ''' Replaces the name text box's property object with the one passed in.
    ''' </summary>
    Public Sub UpdateNameProperties(ByVal pPropertiesNote As cPropertiesTextBox)
        mTaskName.PropertiesNote = pPropertiesNote
        mModifiedByUser = True
    End Sub
    ''' <summary>
    ''' Copies only the display settings into the name's existing property object instead of
    ''' replacing it.
    ''' </summary>
    Public Sub UpdateNameDisplayProperties(ByVal pPropertiesName As cPropertiesTextBox)
        mTaskName.PropertiesNote.SetDisplayPropertiesEqual(pPropertiesName)
        mModifiedByUser = True
    End Sub
    ''' <summary>
    ''' Does nothing when the note is Nothing. The note is removed only from this task's notes, not
    ''' from the project's chart text boxes.
    ''' </summary>
    Public Sub RemoveNote(ByVal pNote As cTextBox)
        If pNote Is Nothing Then Exit Sub
        mTaskNotes.Remove(pNote)
    End Sub
    ''' <summary>
    ''' The ID is padded to three digits and followed by a colon: ID 7 named "Pour" gives
    ''' "007:Pour", and IDs above 999 show all their digits.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Format(mID, "000:") & mName
    End Function
    Public Property TaskSpanChange() As Boolean
        Get
            Return mTaskSpanChange
        End Get
        Set(ByVal Value As Boolean)
            mTaskSpanChange = Value
        End Set
    End Property
    Public Property TotalFloat() As Single
        Get
            Return mTotalFloat
        End Get
        Set(ByVal Value As Single)
            mTotalFloat = Value
        End Set
    End Property
    Public Property TotalSlack() As Single
        Get
            Return mTotalSlack
        End Get
        Set(ByVal Value As Single)
            mTotalSlack = Value
        End Set
    End Property

    Public Property CriticalFloat() As Single
        Get
            Return mCriticalFloat
        End Get
        Set(ByVal Value As Single)
            mCriticalFloat = Value
        End Set
    End Property
    ''' <summary>
    ''' Keeps the smallest float offered. Starting from 5, passing 3 and then 4 leaves 3.
    ''' </summary>
    Public Sub SetMinESCriticalFloat(ByVal pESFloatRelativeToPred As Single)
        If pESFloatRelativeToPred < mCriticalFloat Then
            mCriticalFloat = pESFloatRelativeToPred
        End If
    End Sub
    Public Property CriticalPathCumlativeFloat() As Single
        Get
            Return mCriticalPathCumulativeFloat
        End Get
        Set(ByVal Value As Single)
            mCriticalPathCumulativeFloat = Value
        End Set
    End Property
    Public Property CriticalSlack() As Single
        Get
            Return mCriticalSlack
        End Get
        Set(ByVal Value As Single)
            mCriticalSlack = Value
        End Set
    End Property
    Public Property CriticalPathTotalFloat() As Single
        Get
            Return mCriticalPathTotalFloat
        End Get
        Set(ByVal Value As Single)
            mCriticalPathTotalFloat = Value
        End Set
    End Property


    Public Property ChartRow() As cChartRow
        Get
            Return mChartRow
        End Get
        Set(ByVal Value As cChartRow)
            ' The setter keeps mTaskRow in step with the row's ID. Clearing the row sets mTaskRow
            ' to Nothing, which is the default value of its type.
            mChartRow = Value
            If mChartRow IsNot Nothing Then
                mTaskRow = mChartRow.ID
            Else
                mTaskRow = Nothing
            End If
        End Set
    End Property

    Public ReadOnly Property RowNumber() As Integer
        Get
            ' Returning Nothing from an Integer property yields 0, so a task with no chart row
            ' reports row 0.
            If mChartRow Is Nothing Then Return Nothing
            Return mChartRow.ID
        End Get
    End Property

    Public Property PageOffset() As Integer
        Get
            PageOffset = mPageOffset
        End Get
        Set(ByVal Value As Integer)
            mPageOffset = Value
        End Set
    End Property

    ''' <summary>
    ''' This requires a band, and mBand is used directly. A task with no chart row is allowed.
    ''' Links are removed first, while both sides of
    ''' each link are still reachable.
    ''' </summary>
    Public Sub Delete(ByVal pProject As cDalreliaProject)

        Me.DeleteLinks(pProject)
        ' Notes are removed from the chart before the task leaves its row and band.
        Me.RemoveTaskNoteFromChart()
        RemoveTaskFromOwningChartRow()
        ' Resource assignments are removed before the band and project collections drop the task.
        mResourceAssignments.Remove(Me)
        mBand.TaskRemove(Me, True)
        ' The task leaves the project's task list last, once nothing else links to it.
        pProject.Tasks.Remove(Me, False)

    End Sub
    Public Sub RemoveResourceAssignments()

        ' Removes only this task's resource assignments. Links, notes and collection membership
        ' are left untouched.
        mResourceAssignments.Remove(Me)

    End Sub
    Public Sub RemoveTaskNoteFromChart()
        ' An empty notes collection skips both steps. Otherwise the whole collection is taken off
        ' the project's chart text boxes and each box is then deleted.
        If mTaskNotes.Count > 0 Then
            mProject.ChartTextBoxes.Remove(mTaskNotes)
            mTaskNotes.DeleteTextBoxes()
        End If
    End Sub
    ''' <summary>
    ''' Removes the task from the row passed in, without reading or changing mChartRow.
    ''' </summary>
    Public Sub RemoveTaskFromOwningChartRow(ByVal pChartRow As cChartRow)
        pChartRow.Tasks.Remove(Me, False)
    End Sub
    Public Sub RemoveTaskFromOwningChartRow()
        ' Removes the task from its current row and does nothing when the task has none.
        If mChartRow IsNot Nothing Then mChartRow.Tasks.Remove(Me, False)
    End Sub
    ''' <summary>
    ''' For each link, the other task and this task's predecessor or successor list drop it, and
    ''' then the project drops it too. Inside the loop only the other task's TaskRelationships
    ''' changes, so the list being enumerated here is left as it is.
    ''' </summary>
    Public Sub DeleteLinks(ByVal pProject As cDalreliaProject)
        For Each lLink As cRelationship In TaskRelationships.RelationsList
            DeleteLinkFromRelatedTask(lLink)
            pProject.Relationships.Remove(lLink)
        Next lLink

    End Sub
    ''' <summary>
    ''' Removes only the links where this task is the successor. Links to successors stay in place,
    ''' and the task is matched by comparing IDs with mID.
    ''' </summary>
    Public Sub DeletePredecessorLinks(ByVal pProject As cDalreliaProject)
        For Each lLink As cRelationship In TaskRelationships.RelationsList
            If lLink.Successor.ID = mID Then 'mID is the deleted task
                With lLink.Predecessor
                    .TaskRelationships.Remove(lLink)
                    .Successors.Remove(Me, False)
                    mPredecessors.Remove(lLink.Predecessor, False)
                End With
                pProject.Relationships.Remove(lLink)
            End If
        Next lLink

    End Sub
    ''' <summary>
    ''' Finds which side of the link this task is on by comparing IDs, checking the successor side
    ''' first. It then clears the link from the other task and that task from this task's lists. A
    ''' link that names neither side only writes a debug message.
    ''' </summary>
    Public Sub DeleteLinkFromRelatedTask(ByVal pLink As cRelationship)
        If pLink.Successor.ID = mID Then
            With pLink.Predecessor
                .TaskRelationships.Remove(pLink)
                .Successors.Remove(Me, False)
                mPredecessors.Remove(pLink.Predecessor, False)
            End With
        ElseIf pLink.Predecessor.ID = mID Then
            With pLink.Successor
                .TaskRelationships.Remove(pLink)
                .Predecessors.Remove(Me, False)
                mSuccessors.Remove(pLink.Successor, False)
            End With
        Else

            Debug.Print("******DeleteLink Error, Invalid Link in Task:{0}  Link:{1}  Collection:{2}", _
                mID, pLink.ID, TaskRelationships.ID)

        End If

    End Sub
    Public Property PrintRowYLocOnePage() As Integer
        Get
            Return mPrintRowYLocOnePage
        End Get
        Set(ByVal Value As Integer)
            mPrintRowYLocOnePage = Value
        End Set
    End Property
    Public Property PrintPageNumberStart() As Integer
        Get
            Return mPrintPageNumberStart
        End Get
        Set(ByVal Value As Integer)
            mPrintPageNumberStart = Value
        End Set
    End Property
    Public Property PrintPageNumberFinish() As Integer
        Get
            Return mPrintPageNumberFinish
        End Get

        Set(ByVal Value As Integer)
            mPrintPageNumberFinish = Value
        End Set
    End Property
    Public Property Band() As cBand
        Get
            Return mBand
        End Get
        Set(ByVal Value As cBand)
            mBand = Value
        End Set
    End Property
    Public Property BandTask() As Boolean
        Get
            Return mBandTask
        End Get
        Set(ByVal Value As Boolean)
            mBandTask = Value
        End Set
    End Property
    Public Property Critical() As Boolean
        Get
            Return mCritical

        End Get
        Set(ByVal Value As Boolean)
            mCritical = Value
        End Set
    End Property
    Public ReadOnly Property Completed() As Boolean
        Get
            ' A task counts as completed as soon as any actual finish later than Date.MinValue is
            ' recorded. Started below uses the same test on the actual start.
            If mActualFinish > Date.MinValue Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    Public ReadOnly Property Started() As Boolean
        Get
            If mActualStart > Date.MinValue Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public Property ActivityWorkType() As eWorkType
        Get
            Return mActivityWorkType
        End Get
        Set(ByVal pWorkType As eWorkType)
            mActivityWorkType = pWorkType
        End Set
    End Property
    Public Property ActivityWorkAmount() As Single
        Get
            Return mActivityWorkAmount
        End Get
        Set(ByVal pWork As Single)

            mActivityWorkAmount = pWork

        End Set
    End Property
    Public Property ActivityWorkUnits() As eFixedWorkAmountUnits
        Get
            Return mActivityWorkUnits
        End Get
        Set(ByVal pWorkUnits As eFixedWorkAmountUnits)
            mActivityWorkUnits = pWorkUnits
        End Set
    End Property

    ''' <summary>
    ''' Zeroes the planned, earned and actual components and clears the itemized actual costs.
    ''' mPlannedValues is not cleared, so PlannedTaskValue still returns its total; the accrual day
    ''' is kept as well.
    ''' </summary>
    Public Sub ClearAccountingValues()
        mPlannedTaskValue = 0
        mPlannedTaskResourceValue = 0
        mPlannedTotalValue = 0

        mEarnedTaskValue = 0
        mEarnedTaskResourceValue = 0
        mEarnedTotalValue = 0

        mActualTaskCost = 0
        mActualCosts.Clear()
        mActualTaskResourceCost = 0
        mActualTotalCost = 0

    End Sub

    Public Function SpanMidDate() As Date
        Dim lIntDur As Integer
        ' CInt rounds half to even, so a DurationDays of 4.5 becomes 4.
        lIntDur = CInt(DurationDays)

        ' This divides as a Double, so the result can land mid-day: a duration of 5 gives Start
        ' plus 2.5 days, which is 2 days and 12 hours.
        Return Start.AddDays(lIntDur / 2)

    End Function
    ''' <summary>
    ''' Finds the midpoint in working days on the task's calendar, counting from mStartDay. If the
    ''' project span returns no day, the start day is used instead.
    ''' </summary>
    Public Function SpanMidWorkDay(ByVal pProjectSpan As cProjectSpan) As cCalendarDay
        Dim lCalendarZid As Integer
        lCalendarZid = mTaskCalendarZid
        Dim lDay As cCalendarDay
        Dim lInt As Integer

        lInt = CInt(DurationDays)
        ' Half of the rounded duration is passed, which can be a fraction such as 2.5 for a
        ' duration of 5.
        lDay = pProjectSpan.WorkDaysFromDay(lCalendarZid, mStartDay, lInt / 2)
        If lDay Is Nothing Then lDay = mStartDay
        Return lDay

    End Function
    ''' <summary>
    ''' Finds the calendar-day midpoint: CInt(lInt / 2) rounds half to even, so 5 gives Start plus 2
    ''' days and 7 gives Start plus 4 days. The day is then looked up in the project span.
    ''' </summary>
    Public Function SpanMidDay(ByVal pProjectSpan As cProjectSpan) As cCalendarDay
        Dim lDay As cCalendarDay
        Dim lMidDate As Date
        Dim lInt As Integer

        lInt = CInt(DurationDays)
        lMidDate = Start.AddDays(CInt(lInt / 2))
        lDay = pProjectSpan.Days(lMidDate)

        Return lDay
    End Function

    Public Property AccrualDay() As cCalendarDay
        Get
            Return mAccrualDay
        End Get
        Set(ByVal Value As cCalendarDay)
            ' The setter keeps the cached accrual date in step with the day, and clearing the day
            ' sets the date to Date.MinValue.
            mAccrualDay = Value
            If Value IsNot Nothing Then
                mAccountingCostAccrualDate = Value.DayDate
            Else
                mAccountingCostAccrualDate = Date.MinValue
            End If

        End Set
    End Property

    ''' <summary>
    ''' Recomputes and caches the accrual date for the current method. Linear returns Date.MinValue
    ''' because it accrues over many days. SpanMidDate uses the calendar midpoint here, whereas
    ''' SetEarnedValue uses the working-day midpoint. A method not listed returns the last cached
    ''' date.
    ''' </summary>
    Public Function AccountingCostAccrualDate() As Date
        Select Case mAccrualMethod

            Case eAccrualMethod.StartDate
                mAccountingCostAccrualDate = Start
            Case eAccrualMethod.SpanMidDate
                mAccountingCostAccrualDate = SpanMidDate()
            Case eAccrualMethod.CompleteDate
                mAccountingCostAccrualDate = Finish
            Case eAccrualMethod.Linear
                mAccountingCostAccrualDate = Date.MinValue
            Case eAccrualMethod.SpecificDate
                If mAccrualDay IsNot Nothing Then
                    mAccountingCostAccrualDate = mAccrualDay.DayDate
                Else
                    mAccountingCostAccrualDate = Date.MinValue
                End If
        End Select

        Return mAccountingCostAccrualDate

    End Function

    Public Sub SetAccountingValues(Optional ByVal pDsAccountingByDate As dsDayAccounting = Nothing)
        ' The planned resource value must be set first, because SetEarnedValue reads
        ' mPlannedTaskResourceValue for both the earned and the total values.
        mPlannedTaskResourceValue = mResourceAssignments.SetPlannedValueForTask()
        SetEarnedValue(pDsAccountingByDate)

    End Sub
    ''' <summary>
    ''' Spreads the task's values evenly over its work days and returns them. With a planned task
    ''' value of 1000, a resource value of 200 and 4 work days, each day gets 250 + 50 = 300 planned
    ''' value. Earned value is added only for days up to mProgressEndDay.
    ''' </summary>
    Public Function SetTaskAccrualDays(Optional ByVal pDsAccountingByDate As dsDayAccounting = Nothing) As colDays
        Dim lPlannedPerDay As Double
        Dim lActualCostPerDay As Double
        Dim lEarnedTaskValuePerday As Double
        Dim lPlannedEarnedResourceValuePerDay As Double
        Dim lActualResourceCostPerDay As Double
        Dim lActualTotalCostPerDay As Double

        Dim lCalendarDay As cCalendarDay


        ' Runs before the loop, which compares each day against mProgressEndDay.
        SetProgressEndDay(mProject, -1)
        Dim lWorkDays As colDays
        lWorkDays = WorkDays()
        If lWorkDays Is Nothing = False Then
            Dim lWorkDayCount As Integer
            lWorkDayCount = lWorkDays.Count
            ' With no work days nothing is divided or added, and the empty collection is still
            ' returned. If WorkDays returns Nothing, Nothing is returned.
            If lWorkDayCount > 0 Then
                lPlannedPerDay = PlannedTaskValue / lWorkDayCount
                lPlannedEarnedResourceValuePerDay = mPlannedTaskResourceValue / lWorkDayCount
                lEarnedTaskValuePerday = lPlannedPerDay + lPlannedEarnedResourceValuePerDay

                ' When itemized actual costs exist, they are posted day by day through
                ' AddActualCostsToCalendarDays and the spread task cost stays 0. ActualTaskCost
                ' returns the same itemized total, so it is not spread a second time.
                If mActualCosts.Count > 0 Then

                    lActualCostPerDay = 0
                    If pDsAccountingByDate Is Nothing = False Then
                        mActualCosts.AddActualCostsToCalendarDays(mProject.ProjSpan, Me, pDsAccountingByDate)
                    Else
                        mActualCosts.AddActualCostsToCalendarDays(mProject.ProjSpan)
                    End If

                Else
                    lActualCostPerDay = ActualTaskCost / lWorkDayCount
                End If

                lActualResourceCostPerDay = mActualTaskResourceCost / lWorkDayCount
                lActualTotalCostPerDay = lActualCostPerDay + lActualResourceCostPerDay
                For Each lCalendarDay In lWorkDays.DayList
                    lCalendarDay.PlannedValueAdd(lEarnedTaskValuePerday)
                    lCalendarDay.ActualCostAdd(lActualTotalCostPerDay)
                    If pDsAccountingByDate Is Nothing = False Then
                        Dim lEarnedTaskResourceValue As Double
                        Dim lEarnedPlannedTaskValue As Double

                        lEarnedPlannedTaskValue = 0
                        lEarnedTaskResourceValue = 0
                        If mProgressEndDay Is Nothing = False Then
                            ' Days on or before the progress end day earn their full per-day
                            ' planned value, and later days earn nothing.
                            If lCalendarDay <= mProgressEndDay Then
                                lEarnedPlannedTaskValue = lPlannedPerDay
                                lEarnedTaskResourceValue = lPlannedEarnedResourceValuePerDay
                                lCalendarDay.EarnedValueAdd(lEarnedTaskValuePerday)
                            End If
                        End If
                        ' Each work day gets one dataset row with an empty third argument. The
                        ' earned amounts stay 0 for days after the progress end day or when there
                        ' is none.
                        pDsAccountingByDate.AddTaskAssignment(Me, lCalendarDay, "", lPlannedPerDay, lEarnedPlannedTaskValue,
                                                              lActualCostPerDay,
                                                              lPlannedEarnedResourceValuePerDay, lEarnedTaskResourceValue,
                                                              lActualResourceCostPerDay)
                    Else
                        If mProgressEndDay Is Nothing = False Then
                            If lCalendarDay <= mProgressEndDay Then
                                lCalendarDay.EarnedValueAdd(lEarnedTaskValuePerday)
                            End If
                        End If
                    End If

                Next lCalendarDay
            End If
        End If

        Return lWorkDays

    End Function

    Public Property AccountNumber() As String
        Get
            Return mAccountNumber
        End Get
        Set(ByVal Value As String)
            mAccountNumber = Value
        End Set
    End Property
    Public Property PlannedTaskValue() As Single

        Get
            ' While itemized planned values exist, their total is returned and the value stored by
            ' the setter is not read. SetEarnedValue reads this property too.
            If mPlannedValues.Count > 0 Then
                Return mPlannedValues.TotalValue
            Else
                Return mPlannedTaskValue
            End If
        End Get
        Set(ByVal Value As Single)
            mPlannedTaskValue = Value
        End Set
    End Property

    Public ReadOnly Property PlannedValues() As colPlannedValues
        Get
            Return mPlannedValues
        End Get
    End Property
    ''' <summary>
    ''' Resets the total first so that repeated calls do not accumulate. Only task-type assignments
    ''' add earned value, and band-type assignments add nothing here.
    ''' </summary>
    Public Sub SetEarnedValueForAssignedResources()
        mEarnedTaskResourceValue = 0
        For Each lAssignment As cResourceAssignment In mResourceAssignments.ResourceAssignmentList
            If lAssignment.AssignmentType = eResourceAssignmentType.Task Then
                mEarnedTaskResourceValue = mEarnedTaskResourceValue + lAssignment.SetEarnedValueForTask()
            ElseIf lAssignment.AssignmentType = eResourceAssignmentType.Band Then

            End If
        Next lAssignment
    End Sub
    ''' <summary>
    ''' Every method except Linear is all-or-nothing: the full planned value is earned once its
    ''' trigger is met. The triggers are the task having started, being at least 50 percent
    ''' complete, being completed, or having a project update day on or after the accrual day.
    ''' Linear earns in proportion to the duration completed and spreads its values through
    ''' SetTaskAccrualDays.
    ''' </summary>
    Private Sub SetEarnedValue(Optional ByVal pDsAccountingByDate As dsDayAccounting = Nothing)

        Dim lSpanFraction As Double

        Select Case mAccrualMethod

            Case eAccrualMethod.StartDate
                If Started Then
                    mEarnedTaskValue = PlannedTaskValue
                    mEarnedTaskResourceValue = mPlannedTaskResourceValue
                Else
                    mEarnedTaskResourceValue = 0
                    mEarnedTaskValue = 0
                End If

                ' The accrual day here is the start day, so all of the value is posted on that day
                ' by the block at the end of this method.
                mAccountingCostAccrualDate = Start
                mAccrualDay = StartDay

            Case eAccrualMethod.SpanMidDate
                If PercentComplete >= 50 Then
                    mEarnedTaskValue = PlannedTaskValue
                    mEarnedTaskResourceValue = mPlannedTaskResourceValue
                Else
                    mEarnedTaskResourceValue = 0
                    mEarnedTaskValue = 0
                End If

                ' Uses the working-day midpoint; if no day is found, the cached date keeps its
                ' previous value.
                mAccrualDay = SpanMidWorkDay(mProject.ProjSpan)
                If mAccrualDay Is Nothing = False Then
                    mAccountingCostAccrualDate = mAccrualDay.DayDate
                End If

            Case eAccrualMethod.CompleteDate
                If Completed Then
                    mEarnedTaskValue = PlannedTaskValue
                    mEarnedTaskResourceValue = mPlannedTaskResourceValue
                Else
                    mEarnedTaskResourceValue = 0
                    mEarnedTaskValue = 0
                End If
                mAccountingCostAccrualDate = Finish
                mAccrualDay = FinishDay

            Case eAccrualMethod.SpecificDate
                ' Without a project update day or an accrual day, nothing is earned.
                If mProject.ProjectUpdateDay Is Nothing = False Then 'see if we are after the project update date
                    If mAccrualDay IsNot Nothing Then
                        If mProject.ProjectUpdateDay >= mAccrualDay Then
                            mEarnedTaskValue = PlannedTaskValue
                            mEarnedTaskResourceValue = mPlannedTaskResourceValue
                        Else
                            mEarnedTaskResourceValue = 0
                            mEarnedTaskValue = 0
                        End If
                    Else
                        mEarnedTaskResourceValue = 0
                        mEarnedTaskValue = 0
                    End If 'mAccrualDay
                Else
                    mEarnedTaskResourceValue = 0
                    mEarnedTaskValue = 0
                End If 'ProjectUpdateDay

                'set up the day on which the planned value and earned value is assigned
                If mAccrualDay Is Nothing Then mAccrualDay = FinishDay
                ' An accrual day that was unset has fallen back to the finish day, so the value is
                ' still posted on a single day.
                If mAccrualDay IsNot Nothing Then mAccountingCostAccrualDate = mAccrualDay.DayDate

            Case eAccrualMethod.Linear
                ' Finishing the duration earns everything. Otherwise earning is proportional: a
                ' duration of 10 with 4 complete and a planned value of 1000 earns 400.
                If mDurationComplete >= mDuration Then
                    mEarnedTaskValue = PlannedTaskValue
                    mEarnedTaskResourceValue = mPlannedTaskResourceValue
                Else
                    If mDuration > 0 Then
                        lSpanFraction = mDurationComplete / mDuration
                        mEarnedTaskValue = CSng(PlannedTaskValue * lSpanFraction)
                        mEarnedTaskResourceValue = CSng(mPlannedTaskResourceValue * lSpanFraction)
                    Else
                        mEarnedTaskResourceValue = 0
                        mEarnedTaskValue = 0
                    End If
                End If
                ' Clearing the accrual day skips the single-day posting below, because
                ' SetTaskAccrualDays has already spread the values over the work days.
                mAccrualDay = Nothing
                SetTaskAccrualDays(pDsAccountingByDate)
        End Select

        ' The planned total uses PlannedTaskValue, so itemized planned values take precedence over
        ' the stored value.
        mPlannedTotalValue = PlannedTaskValue + mPlannedTaskResourceValue
        mEarnedTotalValue = mEarnedTaskValue + mEarnedTaskResourceValue
        mActualTotalCost = ActualTaskCost + mActualTaskResourceCost
        'This is making the accrual day cost and value entrys for any value earned 
        'using methods other than linear.
        'Linear adds the values by spreading over total days.  For these methods all 
        'of the value acrues at the one day
        If mAccrualDay Is Nothing = False Then
            ' The full totals go onto the one accrual day, and nothing is spread over other days.
            mAccrualDay.PlannedValueAdd(mPlannedTotalValue)
            mAccrualDay.EarnedValueAdd(mEarnedTotalValue)
            mAccrualDay.ActualCostAdd(mActualTotalCost)
            If pDsAccountingByDate Is Nothing = False Then
                ' One dataset row carries the task's complete planned, earned and actual amounts
                ' on the accrual day.
                pDsAccountingByDate.AddTaskAssignment(Me, mAccrualDay, "", _
                      PlannedTaskValue, mEarnedTaskValue, Me.ActualTaskCost,
                       mPlannedTaskResourceValue, mEarnedTaskResourceValue,
                       mActualTaskResourceCost)
            End If
        End If

    End Sub

    Public Property EarnedTaskValue() As Single

        Get
            Return mEarnedTaskValue
        End Get
        Set(ByVal Value As Single)
            mEarnedTaskValue = Value
        End Set
    End Property
    Public Property ActualTaskCost() As Single
        Get
            ' While itemized actual costs exist, their total is returned and the value stored by
            ' the setter is not read, in the same way as PlannedTaskValue.
            If mActualCosts.Count > 0 Then
                Return mActualCosts.TotalCost
            Else
                Return mActualTaskCost
            End If

        End Get
        Set(ByVal Value As Single)
            mActualTaskCost = Value
        End Set
    End Property
    Public ReadOnly Property ActualCosts() As colActualCosts
        Get
            Return mActualCosts
        End Get
    End Property
End Class
