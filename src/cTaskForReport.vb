' Wraps one scheduling task, the task's shadow task and its project so that a report can read them
' as one flat, serializable set of values. The constructor stores the task and the project. It
' also takes the task's shadow task as it stands at that moment, and records whether the project's
' calendar at index 1 is sequential. The plain-named properties forward to the wrapped task, and a
' few derive values such as Completed, Started, Finish and TaskTimeSpan. The Shadow-prefixed
' properties mirror the same members from the captured shadow task, and return a fallback when
' there is none. Project and ShadowTask are the only setters, and reading BandID writes back into
' the wrapped task.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' The Serializable attribute makes all four private fields part of the serialized state. The
''' referenced task and project objects are therefore serialized along with each instance, and their
''' types must be serializable too.
''' </summary>
<Serializable()> Public Class cTaskForReport
    ''' <summary>
    ''' The wrapped task. No getter that reads through it checks for Nothing, so it must be set, and
    ''' the constructor always sets it from pTask.
    ''' </summary>
    Private mTask As cTask
    ''' <summary>
    ''' The shadow task, read once in the constructor from pTask.ShadowTask. It may be Nothing, and
    ''' every Shadow-prefixed getter and ToString test it before use. The ShadowTask setter does not
    ''' refresh it.
    ''' </summary>
    Private mShadowTask As cTask
    ''' <summary>
    ''' May be Nothing. Only the constructor's calendar check guards it; ProjectName reads through
    ''' it directly.
    ''' </summary>
    Private mProject As cDalreliaProject
    ''' <summary>
    ''' Starts False and is set True only in the constructor, when the project's calendar at index 1
    ''' reports CalendarSequential.
    ''' </summary>
    Private mDefCalSeq As Boolean = False


    ''' <summary>
    ''' Stores the project and task, captures the task's current shadow task, and works out the
    ''' project-level sequential-calendar flag. pTask must not be Nothing, because it is
    ''' dereferenced here. pProject may be Nothing, in which case mDefCalSeq stays False.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTask As cTask)

        mProject = pProject
        mTask = pTask
        ' This is a snapshot. If the task's shadow task changes later, mShadowTask still refers to
        ' the one present now.
        mShadowTask = pTask.ShadowTask

        ' The checks are nested because VB's And evaluates both operands. Each level must be known
        ' not to be Nothing before the next member access runs.
        If Not mProject Is Nothing Then
            If Not mProject.ProjSpan Is Nothing Then
                If Not mProject.ProjSpan.Calendars Is Nothing Then
                    ' This guards the index-1 lookup below. An empty calendar collection leaves
                    ' mDefCalSeq False, so no read is attempted.
                    If mProject.ProjSpan.Calendars.Count > 0 Then
                        ' Only the calendar at index 1 decides the flag; any other calendars in
                        ' the collection are ignored. The task's own calendar is read separately
                        ' by CalendarSequential.
                        If mProject.ProjSpan.Calendars(1).CalendarSequential Then
                            mDefCalSeq = True
                        End If
                    End If
                End If
            End If
        End If


    End Sub
    ''' <summary>
    ''' Replacing the project here does not recompute mDefCalSeq. ProjectCalendarSequential keeps
    ''' reporting the value derived from the constructor's project.
    ''' </summary>
    Public Property Project() As cDalreliaProject
        Get
            Project = mProject
        End Get
        Set(ByVal Value As cDalreliaProject)
            mProject = Value
        End Set
    End Property
    ''' <summary>
    ''' There is no guard on mProject, so this can only be read when a project was supplied or set.
    ''' </summary>
    Public ReadOnly Property ProjectName() As String
        Get
            ProjectName = mProject.Name
        End Get
    End Property
    ''' <summary>
    ''' This is the project-level flag computed once in the constructor. CalendarSequential below
    ''' reads the wrapped task's own calendar each time it is read instead.
    ''' </summary>
    Public ReadOnly Property ProjectCalendarSequential() As Boolean
        Get
            Return mDefCalSeq
        End Get
    End Property
    ''' <summary>
    ''' When the task has a band, this copies the band's ID into mTask.BandID and returns it. So
    ''' merely reading the property updates the wrapped task.
    ''' </summary>
    Public ReadOnly Property BandID() As Long
        Get
            If Not mTask.Band Is Nothing Then
                ' Keeps the task's stored BandID in step with its current band before the value is
                ' reported.
                mTask.BandID = mTask.Band.ID
                Return mTask.BandID
            Else
                ' Zero stands for "no band". A band whose ID is itself zero returns the same
                ' value.
                Return 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Like every getter here that reads through mTask.Band, this has no null check. Only BandID
    ''' tests Band first, so a caller can check BandID before reading the rest.
    ''' </summary>
    Public ReadOnly Property BandName() As String
        Get
            BandName = mTask.Band.BandName.Text
        End Get
    End Property
    Public ReadOnly Property BandStart() As Date
        Get
            BandStart = mTask.Band.SpanStart
        End Get
    End Property
    Public ReadOnly Property BandDurationDays() As Integer
        Get
            BandDurationDays = mTask.Band.SpanDays
        End Get
    End Property
    Public ReadOnly Property BandFinish() As Date
        Get
            BandFinish = mTask.Band.SpanEnd
        End Get
    End Property
    ''' <summary>
    ''' The day number comes from the calendar-day object at the band's span start. The finish
    ''' counterpart below uses the span end.
    ''' </summary>
    Public ReadOnly Property BandStartDayOfProject() As Integer
        Get
            BandStartDayOfProject = mTask.Band.SpanStartDay.DayOfProject
        End Get
    End Property
    Public ReadOnly Property BandFinishDayOfProject() As Integer
        Get
            BandFinishDayOfProject = mTask.Band.SpanEndDay.DayOfProject
        End Get
    End Property
    Public ReadOnly Property IsBandExpanded() As Boolean
        Get
            IsBandExpanded = mTask.IsBandExpanded
        End Get
    End Property
    Public ReadOnly Property SubBands() As colBands
        Get
            SubBands = mTask.Band.SubBands
        End Get
    End Property
    ''' <summary>
    ''' Equivalent to SubBands.Count. It also needs the task to have a band with a SubBands
    ''' collection.
    ''' </summary>
    Public ReadOnly Property SubBandCount() As Integer
        Get
            SubBandCount = mTask.Band.SubBands.Count
        End Get
    End Property
    ''' <summary>
    ''' Six numbered search-code slots are forwarded. Each has an ID, an Index and an object getter,
    ''' and all follow the same pattern of reading the like-named mTask member unchanged.
    ''' </summary>
    Public ReadOnly Property TaskSearchCode1ID() As Long
        Get
            TaskSearchCode1ID = mTask.TaskSearchCode1ID
        End Get
    End Property
    Public ReadOnly Property TaskSearchCode2ID() As Long
        Get
            TaskSearchCode2ID = mTask.TaskSearchCode2ID
        End Get
    End Property
    Public ReadOnly Property TaskSearchCode3ID() As Long
        Get
            TaskSearchCode3ID = mTask.TaskSearchCode3ID
        End Get
    End Property
    Public ReadOnly Property TaskSearchCode4ID() As Long
        Get
            TaskSearchCode4ID = mTask.TaskSearchCode4ID
        End Get
    End Property
    Public ReadOnly Property TaskSearchCode5ID() As Long
        Get
            TaskSearchCode5ID = mTask.TaskSearchCode5ID
        End Get
    End Property
    Public ReadOnly Property TaskSearchCode6ID() As Long
        Get
            TaskSearchCode6ID = mTask.TaskSearchCode6ID
        End Get
    End Property
    Public ReadOnly Property ClonedFromID() As Long
        Get
            ClonedFromID = mTask.ClonedFromID
        End Get
    End Property
    Public ReadOnly Property TaskSearchCode6Index() As Long
        Get
            TaskSearchCode6Index = mTask.TaskSearchCode6Index
        End Get
    End Property
    Public ReadOnly Property TaskSearchCode5Index() As Long
        Get
            TaskSearchCode5Index = mTask.TaskSearchCode5Index
        End Get
    End Property
    Public ReadOnly Property TaskSearchCode4Index() As Long
        Get
            TaskSearchCode4Index = mTask.TaskSearchCode4Index
        End Get
    End Property
    Public ReadOnly Property TaskSearchCode3Index() As Long
        Get
            TaskSearchCode3Index = mTask.TaskSearchCode3Index
        End Get
    End Property
    Public ReadOnly Property TaskSearchCode2Index() As Long
        Get
            TaskSearchCode2Index = mTask.TaskSearchCode2Index
        End Get
    End Property
    Public ReadOnly Property TaskSearchCode1Index() As Long
        Get
            TaskSearchCode1Index = mTask.TaskSearchCode1Index
        End Get
    End Property
    ''' <summary>
    ''' Returns the search-code object itself, not a copy made here. Changes through it act on
    ''' whatever the task holds.
    ''' </summary>
    Public ReadOnly Property TaskSearchCode6() As cActivitySearchCode
        Get
            TaskSearchCode6 = mTask.TaskSearchCode6
        End Get
    End Property
    Public ReadOnly Property TaskSearchCode5() As cActivitySearchCode
        Get
            TaskSearchCode5 = mTask.TaskSearchCode5
        End Get
    End Property
    Public ReadOnly Property TaskSearchCode4() As cActivitySearchCode
        Get
            TaskSearchCode4 = mTask.TaskSearchCode4
        End Get
    End Property
    Public ReadOnly Property TaskSearchCode3() As cActivitySearchCode
        Get
            TaskSearchCode3 = mTask.TaskSearchCode3
        End Get
    End Property
    Public ReadOnly Property TaskSearchCode2() As cActivitySearchCode
        Get
            TaskSearchCode2 = mTask.TaskSearchCode2
        End Get
    End Property
    Public ReadOnly Property TaskSearchCode1() As cActivitySearchCode
        Get
            TaskSearchCode1 = mTask.TaskSearchCode1
        End Get
    End Property
    Public ReadOnly Property TaskNotes() As colTextBoxes
        Get
            TaskNotes = mTask.TaskNotes
        End Get
    End Property
    Public ReadOnly Property TaskName() As cTextBox
        Get
            TaskName = mTask.TaskName
        End Get
    End Property
    ''' <summary>
    ''' Float and slack are read from separate task members and passed through as Single. No
    ''' conversion or combination happens in this class.
    ''' </summary>
    Public ReadOnly Property TotalFloat() As Single
        Get
            TotalFloat = mTask.TotalFloat
        End Get
    End Property
    Public ReadOnly Property TotalSlack() As Single
        Get
            TotalSlack = mTask.TotalSlack
        End Get
    End Property
    Public ReadOnly Property CriticalFloat() As Single
        Get
            CriticalFloat = mTask.CriticalFloat
        End Get
    End Property
    Public ReadOnly Property CriticalSlack() As Single
        Get
            CriticalSlack = mTask.CriticalSlack
        End Get
    End Property
    Public ReadOnly Property CriticalPathTotalFloat() As Single
        Get
            CriticalPathTotalFloat = mTask.CriticalPathTotalFloat
        End Get
    End Property
    ''' <summary>
    ''' This needs mTask.ChartRow to be set, because there is no null check before .ID.
    ''' </summary>
    Public ReadOnly Property ChartRowID() As Long
        Get
            ChartRowID = mTask.ChartRow.ID
        End Get
    End Property
    Public ReadOnly Property Critical() As Boolean
        Get
            Critical = mTask.Critical
        End Get
    End Property
    ''' <summary>
    ''' Date.MinValue marks an unset actual finish. For example, an ActualFinish of any real date
    ''' gives True, and an untouched ActualFinish equal to Date.MinValue gives False.
    ''' </summary>
    Public ReadOnly Property Completed() As Boolean
        Get
            If mTask.ActualFinish > Date.MinValue Then
                Completed = True
            Else
                Completed = False
            End If
        End Get
    End Property
    ''' <summary>
    ''' Uses the same Date.MinValue marker on ActualStart as Completed uses on ActualFinish.
    ''' </summary>
    Public ReadOnly Property Started() As Boolean
        Get
            If mTask.ActualStart > Date.MinValue Then
                Started = True
            Else
                Started = False
            End If
        End Get
    End Property
    Public ReadOnly Property ActivityWorkType() As Dalrelia.DalreliaGeneral.eWorkType
        Get
            ActivityWorkType = mTask.ActivityWorkType
        End Get
    End Property
    Public ReadOnly Property ActualCost() As Single
        Get
            ActualCost = mTask.ActualTaskCost
        End Get
    End Property
    Public ReadOnly Property PlannedValue() As Single
        Get
            PlannedValue = mTask.PlannedTaskValue
        End Get
    End Property
    Public ReadOnly Property EarnedValue() As Single
        Get
            EarnedValue = mTask.EarnedTaskValue
        End Get
    End Property
    Public ReadOnly Property AccrualMethod() As DalreliaGeneral.eAccrualMethod
        Get
            AccrualMethod = mTask.AccrualMethod
        End Get
    End Property

    ''' <summary>
    ''' Calls the task's method on each read, so the name always follows the task's current accrual
    ''' method.
    ''' </summary>
    Public ReadOnly Property AccrualMethodName() As String
        Get
            AccrualMethodName = mTask.AccrualMethodName()
        End Get
    End Property

    Public ReadOnly Property Priority() As Integer
        Get
            Priority = mTask.Priority
        End Get
    End Property
    Public ReadOnly Property Task_Type() As Integer
        Get
            Task_Type = mTask.Task_Type
        End Get
    End Property
    Public ReadOnly Property Milestone() As Boolean
        Get
            Milestone = mTask.Milestone
        End Get
    End Property
    ''' <summary>
    ''' Subtracts the task's own Start from its own Finish, not from the Finish property below with
    ''' its actual-or-scheduled choice. For example, 08:00 to 17:00 on the same day gives 9 hours,
    ''' and a Finish before Start gives a negative span.
    ''' </summary>
    Public ReadOnly Property TaskTimeSpan() As TimeSpan
        Get
            TaskTimeSpan = mTask.Finish.Subtract(mTask.Start)
        End Get
    End Property
    Public ReadOnly Property PreLeveledStart() As Date
        Get
            PreLeveledStart = mTask.PreLeveledStart
        End Get
    End Property
    Public ReadOnly Property PreLeveledFinish() As Date
        Get
            PreLeveledFinish = mTask.PreLeveledFinish
        End Get
    End Property
    Public ReadOnly Property PercentComplete() As Integer
        Get
            PercentComplete = mTask.PercentComplete
        End Get
    End Property
    Public ReadOnly Property PercentWorkComplete() As Integer
        Get
            PercentWorkComplete = mTask.PercentWorkComplete
        End Get
    End Property
    Public ReadOnly Property OutlineString() As String
        Get
            OutlineString = mTask.OutlineString
        End Get
    End Property
    Public ReadOnly Property Summary() As Boolean
        Get
            Summary = mTask.Summary
        End Get
    End Property
    Public ReadOnly Property Properties() As cProperties
        Get
            Properties = mTask.Properties
        End Get
    End Property
    Public ReadOnly Property PropertiesMileStone() As cPropertiesMileStone
        Get
            PropertiesMileStone = mTask.PropertiesMileStone
        End Get
    End Property
    Public ReadOnly Property Successors() As colTasks
        Get
            Successors = mTask.Successors
        End Get
    End Property
    Public ReadOnly Property Predecessors() As colTasks
        Get
            Predecessors = mTask.Predecessors
        End Get
    End Property
    Public ReadOnly Property TaskRelationships() As colRelationships
        Get
            TaskRelationships = mTask.TaskRelationships
        End Get
    End Property
    Public ReadOnly Property DurationDays() As Double
        Get
            DurationDays = mTask.DurationDays
        End Get
    End Property
    ''' <summary>
    ''' The result is typed Long. If the task's method returns a fractional value, VB's implicit
    ''' conversion rounds it to the nearest integer with ties to even, so 2.5 becomes 2.
    ''' </summary>
    Public ReadOnly Property FreeSlackDays() As Long
        Get
            FreeSlackDays = mTask.FreeSlackDays()
        End Get
    End Property
    ''' <summary>
    ''' Returns the raw task start, with no actual-versus-scheduled choice like the one Finish
    ''' makes.
    ''' </summary>
    Public ReadOnly Property Start() As Date
        Get
            Start = mTask.Start
        End Get
    End Property
    Public ReadOnly Property ScheduledStart() As Date
        Get
            ScheduledStart = mTask.ScheduledStart
        End Get
    End Property
    ''' <summary>
    ''' Prefers the recorded actual finish and falls back to the scheduled one. For example, with
    ''' ActualFinish unset (Date.MinValue) and ScheduledFinish on a Friday, this returns Friday;
    ''' once an actual finish is recorded, that date wins.
    ''' </summary>
    Public ReadOnly Property Finish() As Date
        Get
            ' Equality with Date.MinValue is the "no actual finish" test, the same marker
            ' Completed uses.
            If mTask.ActualFinish = Date.MinValue Then
                Finish = mTask.ScheduledFinish
            Else
                Finish = mTask.ActualFinish
            End If
        End Get
    End Property
    Public ReadOnly Property ScheduledFinish() As Date
        Get
            ScheduledFinish = mTask.ScheduledFinish
        End Get
    End Property
    Public ReadOnly Property ActualStart() As Date
        Get
            ActualStart = mTask.ActualStart
        End Get
    End Property
    Public ReadOnly Property ActualFinish() As Date
        Get
            ActualFinish = mTask.ActualFinish
        End Get
    End Property
    Public ReadOnly Property ReportedStart() As Date
        Get
            ReportedStart = mTask.ReportedStart
        End Get
    End Property
    Public ReadOnly Property ReportedFinish() As Date
        Get
            ReportedFinish = mTask.ReportedFinish
        End Get
    End Property
    Public ReadOnly Property Frozen() As Boolean
        Get
            Frozen = mTask.Frozen
        End Get
    End Property
    Public ReadOnly Property UserRestricted() As Boolean
        Get
            UserRestricted = mTask.UserRestricted
        End Get
    End Property
    ''' <summary>
    ''' This needs mTask.TaskCalendar to be set. Unlike ProjectCalendarSequential, the value is read
    ''' live on every access.
    ''' </summary>
    Public ReadOnly Property CalendarSequential() As Boolean
        Get
            CalendarSequential = mTask.TaskCalendar.CalendarSequential
        End Get
    End Property
    ''' <summary>
    ''' Reads the day number through the task's StartDay object, so StartDay must be set.
    ''' FinishDayOfProject has the same need for FinishDay.
    ''' </summary>
    Public ReadOnly Property StartDayOfProject() As Integer
        Get
            StartDayOfProject = mTask.StartDay.DayOfProject
        End Get
    End Property
    Public ReadOnly Property StartDay() As cCalendarDay
        Get
            StartDay = mTask.StartDay
        End Get
    End Property
    Public ReadOnly Property FinishDay() As cCalendarDay
        Get
            FinishDay = mTask.FinishDay
        End Get
    End Property
    Public ReadOnly Property FinishDayOfProject() As Integer
        Get
            FinishDayOfProject = mTask.FinishDay.DayOfProject
        End Get
    End Property
    Public ReadOnly Property Work() As Double
        Get
            Work = mTask.Work
        End Get
    End Property
    Public ReadOnly Property ActualWork() As Double
        Get
            ActualWork = mTask.ActualWork
        End Get
    End Property
    Public ReadOnly Property RemainingWork() As Double
        Get
            RemainingWork = mTask.RemainingWork
        End Get
    End Property
    Public ReadOnly Property ConstraintDate() As Date
        Get
            ConstraintDate = mTask.ConstraintDate
        End Get
    End Property
    Public ReadOnly Property ConstraintID() As Integer
        Get
            ConstraintID = mTask.ConstraintID
        End Get
    End Property
    Public ReadOnly Property ConstraintType() As String
        Get
            ConstraintType = mTask.ConstraintType
        End Get
    End Property
    Public ReadOnly Property Constrained() As Boolean
        Get
            Constrained = mTask.Constrained
        End Get
    End Property
    Public ReadOnly Property DurationType() As Integer
        Get
            DurationType = mTask.DurationType
        End Get
    End Property
    Public ReadOnly Property Created() As Date
        Get
            Created = mTask.Created
        End Get
    End Property
    Public ReadOnly Property Modified() As Date
        Get
            Modified = mTask.Modified
        End Get
    End Property
    Public ReadOnly Property Deadline() As Date
        Get
            Deadline = mTask.Deadline
        End Get
    End Property
    Public ReadOnly Property Selected() As Boolean
        Get
            Selected = mTask.Selected
        End Get
    End Property
    Public ReadOnly Property ID() As Long
        Get
            ID = mTask.ID
        End Get
    End Property
    ''' <summary>
    ''' Built from the ID property above with CStr. For example, an ID of 42 gives "42".
    ''' </summary>
    Public ReadOnly Property IDstr() As String
        Get
            IDstr = CStr(ID)
        End Get
    End Property
    Public ReadOnly Property gID() As Guid
        Get
            gID = mTask.gID
        End Get
    End Property
    Public ReadOnly Property globalID() As String
        Get
            ' Guid.ToString with no format gives the 36-character hyphenated form of the task's
            ' gID.
            globalID = mTask.gID.ToString
        End Get
    End Property
    Public ReadOnly Property Name() As String
        Get
            Name = mTask.Name
        End Get
    End Property
    Public ReadOnly Property ActivityID() As String
        Get
            ActivityID = mTask.ActivityID
        End Get
    End Property
    ''' <summary>
    ''' Invokes the task's WorkDays method on every read rather than storing a result in this class.
    ''' </summary>
    Public ReadOnly Property WorkDays() As colDays
        Get
            WorkDays = mTask.WorkDays()
        End Get
    End Property
    Public ReadOnly Property TextDeltaXLoc() As Integer
        Get
            TextDeltaXLoc = mTask.TextDeltaXLoc
        End Get
    End Property
    Public ReadOnly Property TextDeltaYLoc() As Integer
        Get
            TextDeltaYLoc = mTask.TextDeltaYLoc
        End Get
    End Property
    Public ReadOnly Property TextDeltaWidth() As Integer
        Get
            TextDeltaWidth = mTask.TextDeltaWidth
        End Get
    End Property
    Public ReadOnly Property TextDeltaHeight() As Integer
        Get
            TextDeltaHeight = mTask.TextDeltaHeight
        End Get
    End Property
    ''' <summary>
    ''' Rectangle is a structure, so the caller receives a copy. Changing it does not alter the
    ''' task's stored bar.
    ''' </summary>
    Public ReadOnly Property TaskBar() As Rectangle
        Get
            TaskBar = mTask.TaskBar
        End Get
    End Property
    Public ReadOnly Property TaskSelectionRectangle() As Rectangle
        Get
            TaskSelectionRectangle = mTask.TaskSelectionRectangle
        End Get
    End Property
    ''' <summary>
    ''' Despite the name, this reads mTask.Duration and converts it to Long.
    ''' </summary>
    Public ReadOnly Property DurationMinutes() As Long
        Get
            DurationMinutes = mTask.Duration
        End Get
    End Property
    Public ReadOnly Property SpanDurationMinutes() As Double
        Get
            SpanDurationMinutes = mTask.SpanDurationMinutes
        End Get
    End Property
    Public ReadOnly Property SpanDurationDays() As Double
        Get
            SpanDurationDays = mTask.SpanDurationDays
        End Get
    End Property
    ''' <summary>
    ''' The remaining-work figures are forwarded in both minute and day forms. This class does not
    ''' derive one from the other.
    ''' </summary>
    Public ReadOnly Property WorkDurationRemainingMinutes() As Double
        Get
            WorkDurationRemainingMinutes = mTask.WorkDurationRemainingMinutes

        End Get
    End Property

    Public ReadOnly Property WorkDurationRemainingDays() As Double
        Get
            WorkDurationRemainingDays = mTask.WorkDurationRemainingDays

        End Get
    End Property

    Public ReadOnly Property WorkDurationMinutes() As Double
        Get
            WorkDurationMinutes = mTask.WorkDurationMinutes

        End Get
    End Property

    Public ReadOnly Property WorkDurationDays() As Double
        Get
            WorkDurationDays = mTask.WorkDurationDays

        End Get
    End Property

    ''' <summary>
    ''' The completed duration comes back as a Long, while DurationCompleteDays below is a separate
    ''' Single value from the task.
    ''' </summary>
    Public ReadOnly Property DurationComplete() As Long
        Get
            DurationComplete = mTask.DurationComplete
        End Get
    End Property
    Public ReadOnly Property DurationCompleteDays() As Single
        Get
            DurationCompleteDays = mTask.DurationCompleteDays
        End Get
    End Property

    Public ReadOnly Property DurationRemainingMinutes() As Long
        Get
            DurationRemainingMinutes = mTask.DurationRemainingMinutes
        End Get
    End Property
    Public ReadOnly Property DurationRemainingDays() As Single
        Get
            DurationRemainingDays = mTask.DurationRemainingDays
        End Get
    End Property

    ''' <summary>
    ''' Work-day and span-day remaining durations are separate task members and are passed through
    ''' unchanged.
    ''' </summary>
    Public ReadOnly Property DurationRemainingWorkDays() As Single
        Get
            DurationRemainingWorkDays = mTask.DurationRemainingWorkDays
        End Get
    End Property
    Public ReadOnly Property DurationRemainingSpanDays() As Single
        Get
            DurationRemainingSpanDays = mTask.DurationRemainingSpanDays
        End Get
    End Property
    Public ReadOnly Property TaskCalendar() As cCalendar
        Get
            TaskCalendar = mTask.TaskCalendar
        End Get
    End Property
    ''' <summary>
    ''' Early and late start and finish dates are forwarded as the task holds them. No fallback is
    ''' applied on this side, unlike the Shadow versions.
    ''' </summary>
    Public ReadOnly Property EarlyStart() As Date
        Get
            EarlyStart = mTask.EarlyStart
        End Get
    End Property
    Public ReadOnly Property EarlyFinish() As Date
        Get
            EarlyFinish = mTask.EarlyFinish
        End Get
    End Property
    Public ReadOnly Property LateStart() As Date
        Get
            LateStart = mTask.LateStart
        End Get
    End Property
    Public ReadOnly Property LateFinish() As Date
        Get
            LateFinish = mTask.LateFinish
        End Get
    End Property
    Public ReadOnly Property TaskRow() As Integer
        Get
            TaskRow = mTask.TaskRow
        End Get
    End Property
    Public ReadOnly Property ImpactedTask() As Boolean
        Get
            ImpactedTask = mTask.ImpactedTask
        End Get
    End Property

    ''' <summary>
    ''' The getter reads the task's current shadow task, but the setter changes only
    ''' mTask.ShadowTask. The Shadow-prefixed getters keep reading mShadowTask from the constructor,
    ''' so after a set, this property and those getters can describe different tasks.
    ''' </summary>
    Public Property ShadowTask() As cTask
        Get
            ShadowTask = mTask.ShadowTask
        End Get
        Set(ByVal Value As cTask)
            mTask.ShadowTask = Value
        End Set
    End Property
    ''' <summary>
    ''' Guards the shadow task but not its Project, so a shadow task without a project still fails
    ''' here. With no shadow task the result is an empty string.
    ''' </summary>
    Public ReadOnly Property ShadowProjectName() As String
        Get
            If Not mShadowTask Is Nothing Then
                ShadowProjectName = mShadowTask.Project.Name
            Else
                ShadowProjectName = ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Assigning Nothing to a Long yields 0. So a missing shadow task reads the same as a real ID
    ''' of 0, and callers needing the difference should test ShadowTask or ShadowName.
    ''' </summary>
    Public ReadOnly Property ShadowTaskSearchCode1ID() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode1ID = mShadowTask.TaskSearchCode1ID
            Else
                ShadowTaskSearchCode1ID = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowTaskSearchCode2ID() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode2ID = mShadowTask.TaskSearchCode2ID
            Else
                ShadowTaskSearchCode2ID = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowTaskSearchCode3ID() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode3ID = mShadowTask.TaskSearchCode3ID
            Else
                ShadowTaskSearchCode3ID = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowTaskSearchCode4ID() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode4ID = mShadowTask.TaskSearchCode4ID
            Else
                ShadowTaskSearchCode4ID = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowTaskSearchCode5ID() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode5ID = mShadowTask.TaskSearchCode5ID
            Else
                ShadowTaskSearchCode5ID = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowTaskSearchCode6ID() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode6ID = mShadowTask.TaskSearchCode6ID
            Else
                ShadowTaskSearchCode6ID = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowClonedFromID() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowClonedFromID = mShadowTask.ClonedFromID
            Else
                ShadowClonedFromID = Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' The Index getters use the same rule: 0 when there is no shadow task.
    ''' </summary>
    Public ReadOnly Property ShadowTaskSearchCode6Index() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode6Index = mShadowTask.TaskSearchCode6Index
            Else
                ShadowTaskSearchCode6Index = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowTaskSearchCode5Index() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode5Index = mShadowTask.TaskSearchCode5Index
            Else
                ShadowTaskSearchCode5Index = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowTaskSearchCode4Index() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode4Index = mShadowTask.TaskSearchCode4Index
            Else
                ShadowTaskSearchCode4Index = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowTaskSearchCode3Index() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode3Index = mShadowTask.TaskSearchCode3Index
            Else
                ShadowTaskSearchCode3Index = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowTaskSearchCode2Index() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode2Index = mShadowTask.TaskSearchCode2Index
            Else
                ShadowTaskSearchCode2Index = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowTaskSearchCode1Index() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode1Index = mShadowTask.TaskSearchCode1Index
            Else
                ShadowTaskSearchCode1Index = Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' For reference-typed results, Nothing really is Nothing, so callers must check before using
    ''' the search-code object.
    ''' </summary>
    Public ReadOnly Property ShadowTaskSearchCode6() As cActivitySearchCode
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode6 = mShadowTask.TaskSearchCode6
            Else
                ShadowTaskSearchCode6 = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowTaskSearchCode5() As cActivitySearchCode
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode5 = mShadowTask.TaskSearchCode5
            Else
                ShadowTaskSearchCode5 = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowTaskSearchCode4() As cActivitySearchCode
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode4 = mShadowTask.TaskSearchCode4
            Else
                ShadowTaskSearchCode4 = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowTaskSearchCode3() As cActivitySearchCode
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode3 = mShadowTask.TaskSearchCode3
            Else
                ShadowTaskSearchCode3 = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowTaskSearchCode2() As cActivitySearchCode
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode2 = mShadowTask.TaskSearchCode2
            Else
                ShadowTaskSearchCode2 = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowTaskSearchCode1() As cActivitySearchCode
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSearchCode1 = mShadowTask.TaskSearchCode1
            Else
                ShadowTaskSearchCode1 = Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing, not an empty collection, when there is no shadow task.
    ''' </summary>
    Public ReadOnly Property ShadowTaskNotes() As colTextBoxes
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskNotes = mShadowTask.TaskNotes
            Else
                ShadowTaskNotes = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowTaskName() As cTextBox
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskName = mShadowTask.TaskName
            Else
                ShadowTaskName = Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Describes the shadow task, not the wrapped one, and returns an empty string when there is no
    ''' shadow task.
    ''' </summary>
    Public Overrides Function ToString() As String
        If Not mShadowTask Is Nothing Then
            ' The custom numeric format pads the ID to at least three digits and keeps the colon
            ' as a literal. ID 7 with name "Pour footing" gives "007:Pour footing", and ID 1234
            ' gives "1234:" plus the name.
            Return Format(mShadowTask.ID, "000:") + mShadowTask.Name
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Nothing assigned to a Single yields 0. The float, slack, cost and value getters below
    ''' therefore report 0 when there is no shadow task.
    ''' </summary>
    Public ReadOnly Property ShadowTotalFloat() As Single
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTotalFloat = mShadowTask.TotalFloat
            Else
                ShadowTotalFloat = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowTotalSlack() As Single
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTotalSlack = mShadowTask.TotalSlack
            Else
                ShadowTotalSlack = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowCriticalFloat() As Single
        Get
            If Not mShadowTask Is Nothing Then
                ShadowCriticalFloat = mShadowTask.CriticalFloat
            Else
                ShadowCriticalFloat = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowCriticalSlack() As Single
        Get
            If Not mShadowTask Is Nothing Then
                ShadowCriticalSlack = mShadowTask.CriticalSlack
            Else
                ShadowCriticalSlack = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowCriticalPathTotalFloat() As Single
        Get
            If Not mShadowTask Is Nothing Then
                ShadowCriticalPathTotalFloat = mShadowTask.CriticalPathTotalFloat
            Else
                ShadowCriticalPathTotalFloat = Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Only the shadow task is checked; its ChartRow must still be set to read .ID.
    ''' </summary>
    Public ReadOnly Property ShadowChartRowID() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowChartRowID = mShadowTask.ChartRow.ID
            Else
                ShadowChartRowID = Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Nothing assigned to a Boolean yields False, so every Boolean shadow getter reads False
    ''' without a shadow task.
    ''' </summary>
    Public ReadOnly Property ShadowCritical() As Boolean
        Get
            If Not mShadowTask Is Nothing Then
                ShadowCritical = mShadowTask.Critical
            Else
                ShadowCritical = Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' A missing shadow task counts as not completed. Otherwise the same Date.MinValue test as
    ''' Completed applies to the shadow's ActualFinish.
    ''' </summary>
    Public ReadOnly Property ShadowCompleted() As Boolean
        Get
            If mShadowTask Is Nothing Then
                ShadowCompleted = False
            ElseIf mShadowTask.ActualFinish > Date.MinValue Then
                ShadowCompleted = True
            Else
                ShadowCompleted = False
            End If
        End Get
    End Property
    ''' <summary>
    ''' A missing shadow task counts as not started. Otherwise the same Date.MinValue test as
    ''' Started applies to the shadow's ActualStart.
    ''' </summary>
    Public ReadOnly Property ShadowStarted() As Boolean
        Get
            If mShadowTask Is Nothing Then
                ShadowStarted = False
            ElseIf mShadowTask.ActualStart > Date.MinValue Then
                ShadowStarted = True
            Else
                ShadowStarted = False
            End If
        End Get
    End Property
    ''' <summary>
    ''' Unlike most shadow getters, the fallback here is not a type default. It is the work type
    ''' stored in application settings.
    ''' </summary>
    Public ReadOnly Property ShadowActivityWorkType() As Dalrelia.DalreliaGeneral.eWorkType
        Get
            If Not mShadowTask Is Nothing Then
                ShadowActivityWorkType = mShadowTask.ActivityWorkType
            Else
                ' My.Settings is read on each call, so a change to that setting changes the
                ' fallback for later reads.
                ShadowActivityWorkType = My.Settings.AccountingDefaultWorkType
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowActualCost() As Single
        Get
            If Not mShadowTask Is Nothing Then
                ShadowActualCost = mShadowTask.ActualTaskCost
            Else
                ShadowActualCost = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowPlannedValue() As Single
        Get
            If Not mShadowTask Is Nothing Then
                ShadowPlannedValue = mShadowTask.PlannedTaskValue
            Else
                ShadowPlannedValue = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowEarnedValue() As Single
        Get
            If Not mShadowTask Is Nothing Then
                ShadowEarnedValue = mShadowTask.EarnedTaskValue
            Else
                ShadowEarnedValue = Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' The fallback is the OnComplete accrual method, so a missing shadow task cannot be told apart
    ''' from one that uses OnComplete.
    ''' </summary>
    Public ReadOnly Property ShadowAccrualMethod() As DalreliaGeneral.eAccrualMethod
        Get
            If Not mShadowTask Is Nothing Then
                ShadowAccrualMethod = mShadowTask.AccrualMethod
            Else
                ShadowAccrualMethod = DalreliaGeneral.eAccrualMethod.OnComplete
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowAccrualMethodName() As String
        Get
            If Not mShadowTask Is Nothing Then
                ShadowAccrualMethodName = mShadowTask.AccrualMethodName()
            Else
                ShadowAccrualMethodName = ""
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowPriority() As Integer
        Get
            If Not mShadowTask Is Nothing Then
                ShadowPriority = mShadowTask.Priority
            Else
                ShadowPriority = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowTask_Type() As Integer
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTask_Type = mShadowTask.Task_Type
            Else
                ShadowTask_Type = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowMilestone() As Boolean
        Get
            If Not mShadowTask Is Nothing Then
                ShadowMilestone = mShadowTask.Milestone
            Else
                ShadowMilestone = Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' The fallback is TimeSpan.MinValue rather than zero, so a missing shadow task is
    ''' distinguishable from a zero-length one. The span uses the shadow's own Finish and Start.
    ''' </summary>
    Public ReadOnly Property ShadowTaskTimeSpan() As TimeSpan
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskTimeSpan = mShadowTask.Finish.Subtract(mShadowTask.Start)
            Else
                ShadowTaskTimeSpan = TimeSpan.MinValue
            End If
        End Get
    End Property
    ''' <summary>
    ''' A missing shadow task gives Date.MaxValue for this start, while ShadowPreLeveledFinish gives
    ''' Nothing, which for a Date is Date.MinValue.
    ''' </summary>
    Public ReadOnly Property ShadowPreLeveledStart() As Date
        Get
            If Not mShadowTask Is Nothing Then
                ShadowPreLeveledStart = mShadowTask.PreLeveledStart
            Else
                ShadowPreLeveledStart = Date.MaxValue
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowPreLeveledFinish() As Date
        Get
            If Not mShadowTask Is Nothing Then
                ShadowPreLeveledFinish = mShadowTask.PreLeveledFinish
            Else
                ShadowPreLeveledFinish = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowPercentComplete() As Integer
        Get
            If Not mShadowTask Is Nothing Then
                ShadowPercentComplete = mShadowTask.PercentComplete
            Else
                ShadowPercentComplete = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowPercentWorkComplete() As Integer
        Get
            If Not mShadowTask Is Nothing Then
                ShadowPercentWorkComplete = mShadowTask.PercentWorkComplete
            Else
                ShadowPercentWorkComplete = Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Strings fall back to an empty string here rather than Nothing, so callers can concatenate
    ''' without a null check.
    ''' </summary>
    Public ReadOnly Property ShadowOutlineString() As String
        Get
            If Not mShadowTask Is Nothing Then
                ShadowOutlineString = mShadowTask.OutlineString
            Else
                ShadowOutlineString = ""
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowSummary() As Boolean
        Get
            If Not mShadowTask Is Nothing Then
                ShadowSummary = mShadowTask.Summary
            Else
                ShadowSummary = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowProperties() As cProperties
        Get
            If Not mShadowTask Is Nothing Then
                ShadowProperties = mShadowTask.Properties
            Else
                ShadowProperties = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowPropertiesMileStone() As cPropertiesMileStone
        Get
            If Not mShadowTask Is Nothing Then
                ShadowPropertiesMileStone = mShadowTask.PropertiesMileStone
            Else
                ShadowPropertiesMileStone = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowSuccessors() As colTasks
        Get
            If Not mShadowTask Is Nothing Then
                ShadowSuccessors = mShadowTask.Successors
            Else
                ShadowSuccessors = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowPredecessors() As colTasks
        Get
            If Not mShadowTask Is Nothing Then
                ShadowPredecessors = mShadowTask.Predecessors
            Else
                ShadowPredecessors = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowTaskRelationships() As colRelationships
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskRelationships = mShadowTask.TaskRelationships
            Else
                ShadowTaskRelationships = Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Nothing assigned to a Double yields 0. The duration and work getters below report 0 with no
    ''' shadow task.
    ''' </summary>
    Public ReadOnly Property ShadowDurationDays() As Double
        Get
            If Not mShadowTask Is Nothing Then
                ShadowDurationDays = mShadowTask.DurationDays
            Else
                ShadowDurationDays = Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' The Long result applies the same implicit conversion as FreeSlackDays when the shadow task
    ''' exists.
    ''' </summary>
    Public ReadOnly Property ShadowFreeSlackDays() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowFreeSlackDays = mShadowTask.FreeSlackDays()
            Else
                ShadowFreeSlackDays = Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' A missing shadow task reads as Date.MaxValue. In an ascending sort on this value, rows
    ''' without a shadow task come after every real date.
    ''' </summary>
    Public ReadOnly Property ShadowStart() As Date
        Get
            If Not mShadowTask Is Nothing Then
                ShadowStart = mShadowTask.Start
            Else
                ShadowStart = Date.MaxValue
            End If
        End Get
    End Property

    ''' <summary>
    ''' Uses the same Date.MaxValue fallback as ShadowStart.
    ''' </summary>
    Public ReadOnly Property ShadowScheduledStart() As Date
        Get
            If Not mShadowTask Is Nothing Then
                ShadowScheduledStart = mShadowTask.ScheduledStart
            Else
                ShadowScheduledStart = Date.MaxValue
            End If
        End Get
    End Property
    ''' <summary>
    ''' Applies Finish's actual-or-scheduled rule to the shadow task. Return Nothing yields
    ''' Date.MinValue for a Date, unlike ShadowStart's Date.MaxValue.
    ''' </summary>
    Public ReadOnly Property ShadowFinish() As Date
        Get
            If Not mShadowTask Is Nothing Then
                If mShadowTask.ActualFinish = Date.MinValue Then
                    ShadowFinish = mShadowTask.ScheduledFinish
                Else
                    ShadowFinish = mShadowTask.ActualFinish
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowScheduledFinish() As Date
        Get
            If Not mShadowTask Is Nothing Then
                ShadowScheduledFinish = mShadowTask.ScheduledFinish
            Else
                ShadowScheduledFinish = Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' The fallback is Date.MaxValue, which is greater than Date.MinValue. A caller testing this
    ''' the way Started tests ActualStart would read a missing shadow task as started, so
    ''' ShadowStarted is the reliable test.
    ''' </summary>
    Public ReadOnly Property ShadowActualStart() As Date
        Get
            If Not mShadowTask Is Nothing Then
                ShadowActualStart = mShadowTask.ActualStart
            Else
                ShadowActualStart = Date.MaxValue
            End If
        End Get
    End Property
    ''' <summary>
    ''' The fallback is Date.MinValue, which matches the "no actual finish" marker used by
    ''' ShadowCompleted and ShadowFinish.
    ''' </summary>
    Public ReadOnly Property ShadowActualFinish() As Date
        Get
            If Not mShadowTask Is Nothing Then
                ShadowActualFinish = mShadowTask.ActualFinish
            Else
                ShadowActualFinish = Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Reported start falls back to Date.MaxValue, while ShadowReportedFinish below falls back to
    ''' Date.MinValue.
    ''' </summary>
    Public ReadOnly Property ShadowReportedStart() As Date
        Get
            If Not mShadowTask Is Nothing Then
                ShadowReportedStart = mShadowTask.ReportedStart
            Else
                ShadowReportedStart = Date.MaxValue
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowReportedFinish() As Date
        Get
            If Not mShadowTask Is Nothing Then
                ShadowReportedFinish = mShadowTask.ReportedFinish
            Else
                ShadowReportedFinish = Nothing
            End If
        End Get
    End Property


    Public ReadOnly Property ShadowFrozen() As Boolean
        Get
            If Not mShadowTask Is Nothing Then
                ShadowFrozen = mShadowTask.Frozen
            Else
                ShadowFrozen = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowUserRestricted() As Boolean
        Get
            If Not mShadowTask Is Nothing Then
                ShadowUserRestricted = mShadowTask.UserRestricted
            Else
                ShadowUserRestricted = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowStartDay() As cCalendarDay
        Get
            If Not mShadowTask Is Nothing Then
                ShadowStartDay = mShadowTask.StartDay
            Else
                ShadowStartDay = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowFinishDay() As cCalendarDay
        Get
            If Not mShadowTask Is Nothing Then
                ShadowFinishDay = mShadowTask.FinishDay
            Else
                ShadowFinishDay = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowWork() As Double
        Get
            If Not mShadowTask Is Nothing Then
                ShadowWork = mShadowTask.Work
            Else
                ShadowWork = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowActualWork() As Double
        Get
            If Not mShadowTask Is Nothing Then
                ShadowActualWork = mShadowTask.ActualWork
            Else
                ShadowActualWork = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowRemainingWork() As Double
        Get
            If Not mShadowTask Is Nothing Then
                ShadowRemainingWork = mShadowTask.RemainingWork
            Else
                ShadowRemainingWork = Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Date fields assigned Nothing read as Date.MinValue, the same value the task uses for unset
    ''' dates. A missing shadow task and an unset date look the same.
    ''' </summary>
    Public ReadOnly Property ShadowConstraintDate() As Date
        Get
            If Not mShadowTask Is Nothing Then
                ShadowConstraintDate = mShadowTask.ConstraintDate
            Else
                ShadowConstraintDate = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowConstraintID() As Integer
        Get
            If Not mShadowTask Is Nothing Then
                ShadowConstraintID = mShadowTask.ConstraintID
            Else
                ShadowConstraintID = Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Falls back to an empty string, while ShadowConstraintID falls back to 0.
    ''' </summary>
    Public ReadOnly Property ShadowConstraintType() As String
        Get
            If Not mShadowTask Is Nothing Then
                ShadowConstraintType = mShadowTask.ConstraintType
            Else
                ShadowConstraintType = ""
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowConstrained() As Boolean
        Get
            If Not mShadowTask Is Nothing Then
                ShadowConstrained = mShadowTask.Constrained
            Else
                ShadowConstrained = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowDurationType() As Integer
        Get
            If Not mShadowTask Is Nothing Then
                ShadowDurationType = mShadowTask.DurationType
            Else
                ShadowDurationType = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowCreated() As Date
        Get
            If Not mShadowTask Is Nothing Then
                ShadowCreated = mShadowTask.Created
            Else
                ShadowCreated = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowModified() As Date
        Get
            If Not mShadowTask Is Nothing Then
                ShadowModified = mShadowTask.Modified
            Else
                ShadowModified = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowDeadline() As Date
        Get
            If Not mShadowTask Is Nothing Then
                ShadowDeadline = mShadowTask.Deadline
            Else
                ShadowDeadline = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowSelected() As Boolean
        Get
            If Not mShadowTask Is Nothing Then
                ShadowSelected = mShadowTask.Selected
            Else
                ShadowSelected = Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' The fallback is 0. ToString and ShadowIDstr instead give an empty string when there is no
    ''' shadow task.
    ''' </summary>
    Public ReadOnly Property ShadowID() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowID = mShadowTask.ID
            Else
                ShadowID = Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Converts the shadow's ID directly, not through ShadowID. A missing shadow task therefore
    ''' gives an empty string rather than "0".
    ''' </summary>
    Public ReadOnly Property ShadowIDstr() As String
        Get
            If Not mShadowTask Is Nothing Then
                ShadowIDstr = CStr(mShadowTask.ID)
            Else
                ShadowIDstr = ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Nothing yields the default Guid value. ShadowglobalID does not format that default; it
    ''' returns an empty string instead.
    ''' </summary>
    Public ReadOnly Property ShadowgID() As Guid
        Get
            If Not mShadowTask Is Nothing Then
                ShadowgID = mShadowTask.gID
            Else
                ShadowgID = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowglobalID() As String
        Get
            If Not mShadowTask Is Nothing Then
                ShadowglobalID = mShadowTask.gID.ToString
            Else
                ShadowglobalID = ""
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowName() As String
        Get
            If Not mShadowTask Is Nothing Then
                ShadowName = mShadowTask.Name
            Else
                ShadowName = ""
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowActivityID() As String
        Get
            If Not mShadowTask Is Nothing Then
                ShadowActivityID = mShadowTask.ActivityID
            Else
                ShadowActivityID = ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Returns Nothing, not an empty day collection, when there is no shadow task.
    ''' </summary>
    Public ReadOnly Property ShadowWorkDays() As colDays
        Get
            If Not mShadowTask Is Nothing Then
                ShadowWorkDays = mShadowTask.WorkDays()
            Else
                ShadowWorkDays = Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' The text offsets and sizes fall back to 0 through Nothing on Integer.
    ''' </summary>
    Public ReadOnly Property ShadowTextDeltaXLoc() As Integer
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTextDeltaXLoc = mShadowTask.TextDeltaXLoc
            Else
                ShadowTextDeltaXLoc = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowTextDeltaYLoc() As Integer
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTextDeltaYLoc = mShadowTask.TextDeltaYLoc
            Else
                ShadowTextDeltaYLoc = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowTextDeltaWidth() As Integer
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTextDeltaWidth = mShadowTask.TextDeltaWidth
            Else
                ShadowTextDeltaWidth = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowTextDeltaHeight() As Integer
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTextDeltaHeight = mShadowTask.TextDeltaHeight
            Else
                ShadowTextDeltaHeight = Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Rectangle.Empty has zero location and size, so a missing shadow task yields a zero-sized
    ''' bar.
    ''' </summary>
    Public ReadOnly Property ShadowTaskBar() As Rectangle
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskBar = mShadowTask.TaskBar
            Else
                ShadowTaskBar = Rectangle.Empty
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowTaskSelectionRectangle() As Rectangle
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskSelectionRectangle = mShadowTask.TaskSelectionRectangle
            Else
                ShadowTaskSelectionRectangle = Rectangle.Empty
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reads the shadow's Duration, as DurationMinutes does for the wrapped task, with 0 as the
    ''' fallback.
    ''' </summary>
    Public ReadOnly Property ShadowDurationMinutes() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowDurationMinutes = mShadowTask.Duration
            Else
                ShadowDurationMinutes = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowSpanDurationMinutes() As Double
        Get
            If Not mShadowTask Is Nothing Then
                ShadowSpanDurationMinutes = mShadowTask.SpanDurationMinutes
            Else
                ShadowSpanDurationMinutes = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowSpanDurationDays() As Double
        Get
            If Not mShadowTask Is Nothing Then
                ShadowSpanDurationDays = mShadowTask.SpanDurationDays
            Else
                ShadowSpanDurationDays = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowWorkDurationRemainingMinutes() As Double
        Get
            If Not mShadowTask Is Nothing Then
                ShadowWorkDurationRemainingMinutes = mShadowTask.WorkDurationRemainingMinutes
            Else
                ShadowWorkDurationRemainingMinutes = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowWorkDurationRemainingDays() As Double
        Get
            If Not mShadowTask Is Nothing Then
                ShadowWorkDurationRemainingDays = mShadowTask.WorkDurationRemainingDays
            Else
                ShadowWorkDurationRemainingDays = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowWorkDurationMinutes() As Double
        Get
            If Not mShadowTask Is Nothing Then
                ShadowWorkDurationMinutes = mShadowTask.WorkDurationMinutes
            Else
                ShadowWorkDurationMinutes = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowWorkDurationDays() As Double
        Get
            If Not mShadowTask Is Nothing Then
                ShadowWorkDurationDays = mShadowTask.WorkDurationDays
            Else
                ShadowWorkDurationDays = Nothing
            End If
        End Get
    End Property


    ''' <summary>
    ''' Long and Single completion and remaining getters all fall back to 0.
    ''' </summary>
    Public ReadOnly Property ShadowDurationComplete() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowDurationComplete = mShadowTask.DurationComplete
            Else
                ShadowDurationComplete = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowDurationCompleteDays() As Single
        Get
            If Not mShadowTask Is Nothing Then
                ShadowDurationCompleteDays = mShadowTask.DurationCompleteDays
            Else
                ShadowDurationCompleteDays = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowDurationRemainingMinutes() As Long
        Get
            If Not mShadowTask Is Nothing Then
                ShadowDurationRemainingMinutes = mShadowTask.DurationRemainingMinutes
            Else
                ShadowDurationRemainingMinutes = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowDurationRemainingDays() As Single
        Get
            If Not mShadowTask Is Nothing Then
                ShadowDurationRemainingDays = mShadowTask.DurationRemainingDays
            Else
                ShadowDurationRemainingDays = Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property ShadowDurationRemainingWorkDays() As Single
        Get
            If Not mShadowTask Is Nothing Then
                ShadowDurationRemainingWorkDays = mShadowTask.DurationRemainingWorkDays
            Else
                ShadowDurationRemainingWorkDays = Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowDurationRemainingSpanDays() As Single
        Get
            If Not mShadowTask Is Nothing Then
                ShadowDurationRemainingSpanDays = mShadowTask.DurationRemainingSpanDays
            Else
                ShadowDurationRemainingSpanDays = Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing when there is no shadow task, so callers must check before reading calendar
    ''' members.
    ''' </summary>
    Public ReadOnly Property ShadowTaskCalendar() As cCalendar
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskCalendar = mShadowTask.TaskCalendar
            Else
                ShadowTaskCalendar = Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Early start falls back to Date.MaxValue, while ShadowEarlyFinish falls back to
    ''' Date.MinValue, following the start and finish pattern used throughout.
    ''' </summary>
    Public ReadOnly Property ShadowEarlyStart() As Date
        Get
            If Not mShadowTask Is Nothing Then
                ShadowEarlyStart = mShadowTask.EarlyStart
            Else
                ShadowEarlyStart = Date.MaxValue
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowEarlyFinish() As Date
        Get
            If Not mShadowTask Is Nothing Then
                ShadowEarlyFinish = mShadowTask.EarlyFinish
            Else
                ShadowEarlyFinish = Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Late start likewise falls back to Date.MaxValue, and ShadowLateFinish to Date.MinValue.
    ''' </summary>
    Public ReadOnly Property ShadowLateStart() As Date
        Get
            If Not mShadowTask Is Nothing Then
                ShadowLateStart = mShadowTask.LateStart
            Else
                ShadowLateStart = Date.MaxValue
            End If
        End Get
    End Property
    Public ReadOnly Property ShadowLateFinish() As Date
        Get
            If Not mShadowTask Is Nothing Then
                ShadowLateFinish = mShadowTask.LateFinish
            Else
                ShadowLateFinish = Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' The fallback row is 0 through Nothing on Integer.
    ''' </summary>
    Public ReadOnly Property ShadowTaskRow() As Integer
        Get
            If Not mShadowTask Is Nothing Then
                ShadowTaskRow = mShadowTask.TaskRow
            Else
                ShadowTaskRow = Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reads False with no shadow task, the same as a shadow task that is not impacted.
    ''' </summary>
    Public ReadOnly Property ShadowImpactedTask() As Boolean
        Get
            If Not mShadowTask Is Nothing Then
                ShadowImpactedTask = mShadowTask.ImpactedTask
            Else
                ShadowImpactedTask = Nothing
            End If
        End Get
    End Property
End Class
