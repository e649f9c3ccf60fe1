' Links one resource to either a task or a band and works out that link's cost, quantity,
' day-by-day allocation and earned value. Planned value is the resource's cost rate, chosen by its
' cost interval, times a length taken from the task or band times the assigned quantity. When the
' work type is WorkAmountFixed, the quantity is first derived again from the work amount and the
' resource's fixed amount per day. SetAssignedDays and SetWorkedDays rebuild the two day
' collections and add their counts onto the resource's running totals, and the earned-value
' methods call them before reading the stored planned value. Save and Load handle one binary
' record that holds only IDs for the owner and resource; ResetCollectionsAfterLoad or
' ResetShadowCollectionsAfterLoad must then turn those IDs back into objects.
Option Strict Off
Option Explicit On

Imports System.IO

Public Class cResourceAssignment
    Private mID As Long
    Private mGUID As System.Guid
    ''' <summary>
    ''' The Resource setter keeps this object and mResourceID in step. After Load only mResourceID
    ''' is filled, until a relink method sets the object.
    ''' </summary>
    Private mResource As cResource
    Private mResourceID As Long
    ''' <summary>
    ''' Units of the resource per day, or per activity. For WorkAmountFixed this value is
    ''' overwritten by the quantity derived from the work amount, so a value set from outside does
    ''' not survive the next recompute.
    ''' </summary>
    Private mAssignedQuantity As Single
    Private mAssignmentType As DalreliaGeneral.eResourceAssignmentType
    ''' <summary>
    ''' Save writes only the ID that matches mAssignmentType, so an owner of the other kind is not
    ''' kept in the record.
    ''' </summary>
    Private mTask As cTask = Nothing
    Private mTaskID As Long
    Private mBand As cBand = Nothing
    Private mBandID As Long
    ''' <summary>
    ''' Holds the result of PlannedValue, SetPlannedValue or SetResourcePlannedValueForBand. The
    ''' earned-value methods read this stored value and do not recompute it.
    ''' </summary>
    Private mPlannedValue As Single
    Private mEarnedValue As Single
    Private mActualCost As Single
    'Task Hours Variables
    Private mWorkType As DalreliaGeneral.eWorkType
    ''' <summary>
    ''' Given in mWorkAmountUnits and converted to minutes by ResourceWorkMinutes for the fixed-work
    ''' quantity.
    ''' </summary>
    Private mWorkAmount As Single
    Private mWorkAmountUnits As DalreliaGeneral.eFixedWorkAmountUnits
    Private mAccountNumber As String = ""
    ''' <summary>
    ''' Both day collections are cleared and rebuilt by SetAssignedDays and SetWorkedDays, and
    ''' neither is written by Save.
    ''' </summary>
    Private mAssignedDays As New colResourceAssignedDays
    Private mWorkedDays As New colResourceAssignedDays
    Private mTotalDaysAssigned As Integer 'total days this resource is assigned to the task or band
    ''' <summary>
    ''' For a perActivity task assignment this holds the quantity itself rather than days times
    ''' quantity; see SetAssignedDaysForTask.
    ''' </summary>
    Private mTotalQuantityAssigned As Single 'total quantity this resource is assigned to the task or band
    ''' <summary>
    ''' Only TotalDaysCompleted sets this in this class; PercentComplete divides it by
    ''' mTotalDaysAssigned.
    ''' </summary>
    Private mTotalDaysCompleted As Integer 'total days this resource has been assigned to work
    Private mAccrualMethod As DalreliaGeneral.eAccrualMethod
    ''' <summary>
    ''' Set by the earned-value methods to match the accrual method. Completion resets it to the
    ''' default Date value.
    ''' </summary>
    Private mAccrualDate As Date

    ''' <summary>
    ''' Leaves every field at its default and the GUID unset. Clone fills the fields afterwards, and
    ''' Load overwrites them from the record.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Builds a new task assignment with ID 0 and a fresh GUID. Resource and Task go through their
    ''' setters so the IDs are filled before SetResourcePlannedValueForTask reads the resource and
    ''' task. That call may replace the quantity for fixed work, but the planned value it returns is
    ''' not stored in mPlannedValue.
    ''' </summary>
    Public Sub New(ByVal pResource As cResource, ByVal pTask As cTask, ByVal pWorkType As DalreliaGeneral.eWorkType, ByVal pWorkAmount As Single, ByVal pWorkAmountUnits As DalreliaGeneral.eFixedWorkAmountUnits, ByVal pAssignedQuantity As Single)
        mID = 0
        mGUID = System.Guid.NewGuid
        Me.Resource = pResource
        Me.Task = pTask
        mAssignmentType = DalreliaGeneral.eResourceAssignmentType.Task
        ' Duration-based work with no quantity given counts as one unit, so its planned value does
        ' not default to zero.
        If pWorkType = DalreliaGeneral.eWorkType.WorkAmountFromDuration And pAssignedQuantity = 0 Then
            pAssignedQuantity = 1
        End If
        mWorkType = pWorkType
        mWorkAmount = pWorkAmount
        mWorkAmountUnits = pWorkAmountUnits
        mAssignedQuantity = pAssignedQuantity
        SetResourcePlannedValueForTask()
    End Sub

    ''' <summary>
    ''' Band version of the constructor with the same defaults. Unlike the task version,
    ''' SetResourcePlannedValueForBand also stores the result in mPlannedValue.
    ''' </summary>
    Public Sub New(ByVal pResource As cResource, ByVal pBand As cBand, ByVal pWorkType As DalreliaGeneral.eWorkType, ByVal pWorkAmount As Single, ByVal pWorkAmountUnits As DalreliaGeneral.eFixedWorkAmountUnits, ByVal pAssignedQuantity As Single)
        mID = 0
        mGUID = System.Guid.NewGuid
        Me.Resource = pResource
        Me.Band = pBand
        mAssignmentType = DalreliaGeneral.eResourceAssignmentType.Band
        If pWorkType = DalreliaGeneral.eWorkType.WorkAmountFromDuration And pAssignedQuantity = 0 Then
            pAssignedQuantity = 1
        End If
        mWorkType = pWorkType
        mWorkAmount = pWorkAmount
        mWorkAmountUnits = pWorkAmountUnits
        mAssignedQuantity = pAssignedQuantity
        SetResourcePlannedValueForBand()
    End Sub

    Public Property ID() As Long
        Get
            Return mID
        End Get
        Set(ByVal value As Long)
            mID = value
        End Set
    End Property

    Public Property Resource() As cResource

        Get
            Return mResource
        End Get
        Set(ByVal Value As cResource)

            mResource = Value
            ' mResourceID must follow the object because ResetCollectionsAfterLoad and
            ' UpdateResourceAssignmentAfterPaste look the resource up by this ID. Clearing the
            ' resource sets it to 0, which makes those lookups skip the resource.
            If mResource IsNot Nothing Then
                mResourceID = mResource.ID
            Else
                mResourceID = 0
            End If

        End Set

    End Property

    ''' <summary>
    ''' Decides which owner ID Save writes and Load reads, and which branch SetAssignedDays,
    ''' SetWorkedDays and the AssignedQuantity getter take. Setting it changes neither link.
    ''' </summary>
    Public Property AssignmentType() As DalreliaGeneral.eResourceAssignmentType
        Get
            Return mAssignmentType
        End Get
        Set(ByVal value As DalreliaGeneral.eResourceAssignmentType)
            mAssignmentType = value
        End Set
    End Property

    ''' <summary>
    ''' Removes this assignment from every owner collection it is linked to. The fields are left as
    ''' they are, so afterwards the object still points at its resource and its task or band.
    ''' </summary>
    Public Sub Delete()

        If mResource IsNot Nothing Then
            'remove this assignment from the resource's assignment collection
            mResource.ResourceAssignments.Remove(Me)
        End If
        If mTask IsNot Nothing Then
            'remove this assignment from the task's assignment collection
            mTask.ResourceAssignments.Remove(Me)
        End If
        If mBand IsNot Nothing Then
            'remove this assignment from the band's assignment collection
            mBand.ResourceAssignments.Remove(Me)
        End If

    End Sub

    Public Property Task() As cTask

        Get
            Return mTask
        End Get
        Set(ByVal Value As cTask)

            mTask = Value
            ' Keeps mTaskID in step with the object, as the Resource setter does for resources;
            ' Nothing gives ID 0.
            If mTask IsNot Nothing Then
                mTaskID = mTask.ID
            Else
                mTaskID = 0
            End If

        End Set

    End Property


    Public Property Band() As cBand

        Get
            Return mBand
        End Get
        Set(ByVal Value As cBand)

            mBand = Value
            ' Same pairing for the band link and mBandID.
            If mBand IsNot Nothing Then
                mBandID = mBand.ID
            Else
                mBandID = 0
            End If

        End Set

    End Property

    ''' <summary>
    ''' Replacing the collection is allowed, but the next SetAssignedDays clears whatever collection
    ''' is set here.
    ''' </summary>
    Public Property AssignedDays() As colResourceAssignedDays
        Get
            Return mAssignedDays
        End Get
        Set(ByVal value As colResourceAssignedDays)
            mAssignedDays = value
        End Set
    End Property

    Public Property WorkedDays() As colResourceAssignedDays
        Get
            Return mWorkedDays
        End Get
        Set(ByVal value As colResourceAssignedDays)
            mWorkedDays = value
        End Set
    End Property

    ''' <summary>
    ''' Recomputed from the owner's day list each time SetAssignedDays runs for this assignment.
    ''' </summary>
    Public Property TotalDaysAssigned() As Integer
        Get
            Return mTotalDaysAssigned
        End Get
        Set(ByVal value As Integer)
            mTotalDaysAssigned = value
        End Set
    End Property

    Public Property TotalDaysCompleted() As Integer
        Get
            Return mTotalDaysCompleted
        End Get
        Set(ByVal value As Integer)
            mTotalDaysCompleted = value
        End Set
    End Property

    ''' <summary>
    ''' Gives a fraction, not a percent: 3 completed of 4 assigned gives 0.75, because / is floating
    ''' division. With no assigned days it returns 0 instead of dividing by zero.
    ''' </summary>
    Public ReadOnly Property PercentComplete() As Single
        Get
            'set pecent complete
            If Me.mTotalDaysAssigned > 0 Then
                Return Me.mTotalDaysCompleted / Me.mTotalDaysAssigned
            Else : Return 0
            End If
        End Get
    End Property

    Public Property AccountNumber() As String
        Get
            Return mAccountNumber
        End Get
        Set(ByVal value As String)
            mAccountNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Only stored, saved and loaded here; nothing in this class calculates it.
    ''' </summary>
    Public Property ActualCost() As Single
        Get
            Return mActualCost
        End Get
        Set(ByVal value As Single)
            mActualCost = value
        End Set
    End Property

    ''' <summary>
    ''' Overwritten by SetEarnedValueForTask and SetEarnedValueForBand, and not part of the saved
    ''' record.
    ''' </summary>
    Public Property EarnedValue() As Single
        Get
            Return mEarnedValue
        End Get
        Set(ByVal value As Single)
            mEarnedValue = value
        End Set
    End Property

    ''' <summary>
    ''' Copied from the task or band by the earned-value methods, so a value set here lasts only
    ''' until the next recompute.
    ''' </summary>
    Public Property AccrualMethod() As DalreliaGeneral.eAccrualMethod
        Get
            Return mAccrualMethod
        End Get
        Set(ByVal value As DalreliaGeneral.eAccrualMethod)
            mAccrualMethod = value
        End Set
    End Property

    Public Property AccrualDate() As DateTime
        Get
            Return mAccrualDate
        End Get
        Set(ByVal value As DateTime)
            mAccrualDate = value
        End Set
    End Property


    Public Property WorkType() As DalreliaGeneral.eWorkType
        Get
            Return mWorkType
        End Get
        Set(ByVal value As DalreliaGeneral.eWorkType)
            mWorkType = value
        End Set
    End Property

    Public Property WorkAmount() As Single
        Get
            Return mWorkAmount
        End Get
        Set(ByVal value As Single)
            mWorkAmount = value
        End Set
    End Property

    Public Property WorkAmountUnits() As DalreliaGeneral.eFixedWorkAmountUnits
        Get
            Return mWorkAmountUnits
        End Get
        Set(ByVal value As DalreliaGeneral.eFixedWorkAmountUnits)
            mWorkAmountUnits = value
        End Set
    End Property

    ''' <summary>
    ''' Unit values not listed here are shown as Days.
    ''' </summary>
    Public ReadOnly Property WorkAmountUnitsString() As String
        Get
            Select Case mWorkAmountUnits

                Case DalreliaGeneral.eFixedWorkAmountUnits.Minutes
                    Return "Minutes"
                Case DalreliaGeneral.eFixedWorkAmountUnits.Hours
                    Return "Hours"
                Case DalreliaGeneral.eFixedWorkAmountUnits.Days
                    Return "Days"
                Case DalreliaGeneral.eFixedWorkAmountUnits.Weeks
                    Return "Weeks"
                Case DalreliaGeneral.eFixedWorkAmountUnits.Months
                    Return "Months"
                Case Else
                    Return "Days"

            End Select
        End Get
    End Property

    ''' <summary>
    ''' Recomputes the value from the current quantity without deriving the fixed-work quantity
    ''' again, and stores the result. The task is checked before the band, so an assignment that
    ''' holds both is priced as a task. With no resource the result is 0.
    ''' </summary>
    Public Function PlannedValue() As Single
        If mResource Is Nothing Then
            mPlannedValue = 0
        ElseIf mTask IsNot Nothing Then
            mPlannedValue = ResourcePlannedValueForTask()
        ElseIf mBand IsNot Nothing Then
            mPlannedValue = ResourcePlannedValueForBand()
        Else
            mPlannedValue = 0
        End If
        Return mPlannedValue
    End Function

    ''' <summary>
    ''' Works like PlannedValue, but for WorkAmountFixed it first derives mAssignedQuantity again
    ''' from the work amount. It therefore changes the quantity as well as the stored value.
    ''' </summary>
    Public Function SetPlannedValue() As Single
        'set planned value for a task or band resource assignment
        If mResource Is Nothing Then
            mPlannedValue = 0
        ElseIf mTask IsNot Nothing Then
            mPlannedValue = SetResourcePlannedValueForTask()
        ElseIf mBand IsNot Nothing Then
            mPlannedValue = SetResourcePlannedValueForBand()
        Else
            mPlannedValue = 0
        End If
        Return mPlannedValue
    End Function

    ''' <summary>
    ''' Needs mResource and mBand to be set; callers that go through PlannedValue get that check.
    ''' The result is rate times band length in the interval's unit times quantity, except
    ''' perActivity, which is the rate alone. Example for perSpanWeek: rate 700, SpanDays 14 and
    ''' quantity 2 give 700 × 14 / 7 × 2 = 2800.
    ''' </summary>
    Public Function ResourcePlannedValueForBand() As Single
        'calculate resource planned value by resource cost interval (for this band)
        With mResource
            Select Case .CostInterval
                Case DalreliaGeneral.eResourceCostInterval.perEffortDay
                    ResourcePlannedValueForBand = .CostRate * mBand.SpanWorkDays(Nothing) * Me.mAssignedQuantity
                Case DalreliaGeneral.eResourceCostInterval.perDay
                    ResourcePlannedValueForBand = .CostRate * mBand.DurationDays(True) * Me.mAssignedQuantity
                Case DalreliaGeneral.eResourceCostInterval.perActivity
                    ResourcePlannedValueForBand = .CostRate
                Case DalreliaGeneral.eResourceCostInterval.perEffortHour, _
                     DalreliaGeneral.eResourceCostInterval.perHour
                    ResourcePlannedValueForBand = .CostRate * mBand.SpanWorkHours(Nothing) * Me.mAssignedQuantity
                Case DalreliaGeneral.eResourceCostInterval.perSpanHour
                    ResourcePlannedValueForBand = .CostRate * mBand.SpanDurationHours * Me.mAssignedQuantity
                Case DalreliaGeneral.eResourceCostInterval.perSpanDay
                    ResourcePlannedValueForBand = .CostRate * mBand.SpanDays * Me.mAssignedQuantity
                Case DalreliaGeneral.eResourceCostInterval.perSpanWeek
                    ResourcePlannedValueForBand = CSng(.CostRate * mBand.SpanDays / 7.0 * Me.mAssignedQuantity)
                Case DalreliaGeneral.eResourceCostInterval.perSpanMonth
                    ResourcePlannedValueForBand = CSng(.CostRate * mBand.SpanDays / 30.0 * Me.mAssignedQuantity)
                Case DalreliaGeneral.eResourceCostInterval.perEffortWeek
                    ResourcePlannedValueForBand = .CostRate * mBand.SpanWorkWeeks(Nothing) * Me.mAssignedQuantity
                Case DalreliaGeneral.eResourceCostInterval.perEffortWorkWeekWFDR
                    ' The four cases ending in WFDR divide DurationDays(True) by the fixed
                    ' divisors 5, 6, 7 and 30. Rate 500, 10 days and quantity 1 give 1000 in this
                    ' first case.
                    ResourcePlannedValueForBand = CSng(.CostRate * mBand.DurationDays(True) / 5.0 * Me.mAssignedQuantity)
                Case DalreliaGeneral.eResourceCostInterval.perEffortWorkWeek6dWFDR
                    ResourcePlannedValueForBand = CSng(.CostRate * mBand.DurationDays(True) / 6.0 * Me.mAssignedQuantity)
                Case DalreliaGeneral.eResourceCostInterval.perEffortFullWeekWFDR
                    ResourcePlannedValueForBand = CSng(.CostRate * mBand.DurationDays(True) / 7.0 * Me.mAssignedQuantity)
                Case DalreliaGeneral.eResourceCostInterval.perEffortMonthWFDR
                    ResourcePlannedValueForBand = CSng(.CostRate * mBand.DurationDays(True) / 30.0 * Me.mAssignedQuantity)
                ' Any other interval ignores the band's length and gives rate times quantity.
                Case Else
                    ResourcePlannedValueForBand = .CostRate * Me.mAssignedQuantity
            End Select
        End With

    End Function
    ''' <summary>
    ''' Same pricing for a task, read from the task's duration properties. Unlike the band version,
    ''' perEffortDay and perDay both use DurationDays, and perEffortWeek uses WorkDurationWorkWeeks.
    ''' Needs mResource and mTask to be set.
    ''' </summary>
    Private Function ResourcePlannedValueForTask() As Single
        'calculate resource planned value by resource cost interval (for this task)
        With mResource
            Select Case .CostInterval
                Case DalreliaGeneral.eResourceCostInterval.perActivity 'adds total resource cost to the task value 
                    Return .CostRate
                Case DalreliaGeneral.eResourceCostInterval.perEffortHour, _
                         DalreliaGeneral.eResourceCostInterval.perHour
                    ' Example: rate 50 per hour, DurationHours 16 and quantity 0.5 give 400.
                    Return .CostRate * mTask.DurationHours * Me.mAssignedQuantity
                Case DalreliaGeneral.eResourceCostInterval.perEffortDay, _
                         DalreliaGeneral.eResourceCostInterval.perDay
                    Return CSng(.CostRate * mTask.DurationDays * Me.mAssignedQuantity)
                Case DalreliaGeneral.eResourceCostInterval.perSpanHour
                    Return CSng(.CostRate * mTask.SpanDurationHours * Me.mAssignedQuantity)
                Case DalreliaGeneral.eResourceCostInterval.perSpanDay
                    Return CSng(.CostRate * mTask.SpanDurationDays * Me.mAssignedQuantity)
                Case DalreliaGeneral.eResourceCostInterval.perSpanWeek
                    Return CSng(.CostRate * mTask.SpanDurationDays / 7.0 * Me.mAssignedQuantity)
                Case DalreliaGeneral.eResourceCostInterval.perSpanMonth
                    Return CSng(.CostRate * mTask.SpanDurationDays / 30.0 * Me.mAssignedQuantity)
                Case DalreliaGeneral.eResourceCostInterval.perEffortWeek
                    Return .CostRate * mTask.WorkDurationWorkWeeks * Me.mAssignedQuantity
                Case DalreliaGeneral.eResourceCostInterval.perEffortWorkWeekWFDR
                    Return CSng(.CostRate * mTask.DurationDays / 5.0 * Me.mAssignedQuantity)
                Case DalreliaGeneral.eResourceCostInterval.perEffortWorkWeek6dWFDR
                    Return CSng(.CostRate * mTask.DurationDays / 6.0 * Me.mAssignedQuantity)
                Case DalreliaGeneral.eResourceCostInterval.perEffortFullWeekWFDR
                    Return CSng(.CostRate * mTask.DurationDays / 7.0 * Me.mAssignedQuantity)
                Case DalreliaGeneral.eResourceCostInterval.perEffortMonthWFDR
                    Return CSng(.CostRate * mTask.DurationDays / 30.0 * Me.mAssignedQuantity)
                Case Else
                    Return .CostRate * Me.mAssignedQuantity
            End Select
        End With

    End Function

    ''' <summary>
    ''' For fixed work it derives mAssignedQuantity again as the work days needed divided by the
    ''' task's work days, then prices with that quantity. Otherwise it prices with the current
    ''' quantity. The value is returned without writing mPlannedValue, so callers that need it
    ''' stored go through SetPlannedValue.
    ''' </summary>
    Public Function SetResourcePlannedValueForTask() As Single
        'calculate resource planned value by resource cost interval (for this task)
        'save planned value for the resource assignment
        Dim lPlannedValue As Single = 0
        'check for work type
        If Me.mWorkType = DalreliaGeneral.eWorkType.WorkAmountFixed Then
            'calculate budget
            Dim lTaskWorkHours As Single = mTask.Duration
            ' Duration is divided by conWorkMinutesPerDay below, so it is taken as minutes here. A
            ' zero or negative duration counts as one minute so the division is never by zero.
            If lTaskWorkHours <= 0 Then lTaskWorkHours = 1
            Dim lTaskWorkDays As Single = lTaskWorkHours / MainModule.conWorkMinutesPerDay

            Dim lAmount As Single = ResourceWorkMinutes(mWorkAmount, Me.mWorkAmountUnits)
            Dim lWorkHours As Single = ResourceWorkMinutes(mResource.FixedAmountPerDay, mResource.FixedAmountPerDayUnits)
            If lWorkHours > 0 Then
                ' Example: a work amount of 3 Days and a resource fixed amount of 1 Days per day
                ' give lDays = 3. A task lasting 6 working days then gets quantity 3 / 6 = 0.5.
                ' The minute constants cancel, so only the ratios matter.
                Dim lDays As Single = lAmount / lWorkHours
                mAssignedQuantity = lDays / lTaskWorkDays
                lPlannedValue = ResourcePlannedValueForTask()
            Else
                ' A resource with no fixed daily amount cannot be converted, so both quantity and
                ' value fall to 0.
                mAssignedQuantity = 0
                lPlannedValue = 0
            End If
        Else
            lPlannedValue = ResourcePlannedValueForTask()
        End If
        Return lPlannedValue
    End Function

    ''' <summary>
    ''' First refreshes the assigned and worked days, which also add to the resource's running
    ''' totals. It then copies the task's accrual method and sets mEarnedValue from the stored
    ''' mPlannedValue, which it does not recompute. mAccrualDate follows the chosen method.
    ''' </summary>
    Public Function SetEarnedValueForTask() As Single
        SetAssignedDaysForTask()
        SetWorkedDaysForTask()
        Dim TaskDuration As Long
        Dim TaskDurationComplete As Long
        Dim pTask As cTask = Me.mTask
        Dim lPercentComplete As Double
        ' Both durations go into Long variables, so fractional values are rounded on assignment.
        TaskDuration = pTask.Duration
        TaskDurationComplete = pTask.DurationComplete
        mAccrualMethod = pTask.AccrualMethod
        With mTask
            Select Case mAccrualMethod
                Case DalreliaGeneral.eAccrualMethod.Start
                    If pTask.Started Then
                        mEarnedValue = mPlannedValue
                    Else
                        mEarnedValue = 0
                    End If
                    mAccrualDate = pTask.Start
                Case DalreliaGeneral.eAccrualMethod.Half
                    ' Uses this assignment's PercentComplete, built from TotalDaysCompleted and
                    ' the TotalDaysAssigned just refreshed by SetAssignedDaysForTask. The accrual
                    ' date is left unchanged when the task has no accrual day.
                    If PercentComplete >= 0.5 Then
                        mEarnedValue = mPlannedValue
                    Else
                        mEarnedValue = 0
                    End If
                    If pTask.AccrualDay IsNot Nothing Then
                        mAccrualDate = pTask.AccrualDay.DayDate
                    End If
                Case DalreliaGeneral.eAccrualMethod.Finish
                    If pTask.Completed Then
                        mEarnedValue = mPlannedValue
                    Else
                        mEarnedValue = 0
                    End If
                    mAccrualDate = pTask.Finish
                Case DalreliaGeneral.eAccrualMethod.ProjectUpdate
                    ' The full value is earned only when the project's update day and the task's
                    ' accrual day both exist and the update day compares greater than or equal to
                    ' the accrual day. Any missing day gives 0.
                    If pTask.Project.ProjectUpdateDay IsNot Nothing Then
                        If pTask.AccrualDay IsNot Nothing Then
                            If pTask.Project.ProjectUpdateDay >= pTask.AccrualDay Then
                                mEarnedValue = mPlannedValue
                            Else
                                mEarnedValue = 0
                            End If
                        Else
                            mEarnedValue = 0
                        End If
                    Else
                        mEarnedValue = 0
                    End If
                    If pTask.AccrualDay IsNot Nothing Then
                        mAccrualDate = pTask.AccrualDay.DayDate
                    End If
                Case DalreliaGeneral.eAccrualMethod.Completion

                    ' Earns in proportion to progress: duration 10 with 4 complete gives 0.4 ×
                    ' planned value. Completion at or past the duration gives the full value, so a
                    ' zero duration with zero complete also counts as complete at this first test.
                    If TaskDurationComplete >= TaskDuration Then
                        mEarnedValue = mPlannedValue
                    Else
                        If TaskDuration > 0 Then
                            lPercentComplete = TaskDurationComplete / TaskDuration
                            If lPercentComplete > 0 Then
                                mEarnedValue = mPlannedValue * lPercentComplete
                            Else
                                mEarnedValue = 0
                            End If
                        Else
                            mEarnedValue = 0
                        End If
                    End If
                    ' This method has no single accrual date, so the default Date value is stored.
                    mAccrualDate = Nothing

            End Select
        End With

    End Function

    ''' <summary>
    ''' Band version of SetEarnedValueForTask with the same rules for each method. It uses the
    ''' band's StartDate, EndDate, IsCompleted, DurationDays(True) and DurationDaysComplete(True).
    ''' </summary>
    Public Function SetEarnedValueForBand() As Single

        SetAssignedDaysForBand()
        SetWorkedDaysForBand()
        Dim lBandDuration As Long
        Dim lBandDurationComplete As Long
        Dim lPercentComplete As Double
        With mBand
            ' CLng rounds to the nearest whole number with ties to even, so 2.5 days become 2 and
            ' 3.5 days become 4.
            lBandDuration = CLng(.DurationDays(True))
            lBandDurationComplete = CLng(.DurationDaysComplete(True))
            mAccrualMethod = .AccrualMethod
            Select Case mAccrualMethod
                Case DalreliaGeneral.eAccrualMethod.Start
                    If .Started Then
                        mEarnedValue = mPlannedValue
                    Else
                        mEarnedValue = 0
                    End If
                    mAccrualDate = .StartDate
                Case DalreliaGeneral.eAccrualMethod.Half
                    If PercentComplete >= 0.5 Then
                        mEarnedValue = mPlannedValue
                    Else
                        mEarnedValue = 0
                    End If
                    If .AccrualDay IsNot Nothing Then
                        mAccrualDate = .AccrualDay.DayDate
                    End If
                Case DalreliaGeneral.eAccrualMethod.Finish
                    If .IsCompleted Then
                        mEarnedValue = mPlannedValue
                    Else
                        mEarnedValue = 0
                    End If
                    mAccrualDate = .EndDate
                Case DalreliaGeneral.eAccrualMethod.ProjectUpdate
                    If .Project.ProjectUpdateDay IsNot Nothing Then
                        If .AccrualDay IsNot Nothing Then
                            If .Project.ProjectUpdateDay >= .AccrualDay Then
                                mEarnedValue = mPlannedValue
                            Else
                                mEarnedValue = 0
                            End If
                        Else
                            mEarnedValue = 0
                        End If
                    Else
                        mEarnedValue = 0
                    End If
                    If .AccrualDay IsNot Nothing Then
                        mAccrualDate = .AccrualDay.DayDate
                    End If
                Case DalreliaGeneral.eAccrualMethod.Completion
                    If lBandDurationComplete >= lBandDuration Then
                        mEarnedValue = mPlannedValue
                    Else
                        If lBandDuration > 0 Then
                            lPercentComplete = lBandDurationComplete / lBandDuration
                            If lPercentComplete > 0 Then
                                mEarnedValue = CSng(mPlannedValue * lPercentComplete)
                            Else
                                mEarnedValue = 0
                            End If
                        Else
                            mEarnedValue = 0
                        End If
                    End If
                    mAccrualDate = Nothing
            End Select
        End With

    End Function

    ''' <summary>
    ''' Converts an amount in the given unit to minutes using the shared minute constants, so 2
    ''' Hours gives 2 × conMinutesPerHour. Units not listed pass through as if already in minutes.
    ''' Both sides of the fixed-work ratio use it, so the constants cancel there.
    ''' </summary>
    Public Function ResourceWorkMinutes(ByVal pAmount As Single, ByVal pUnits As DalreliaGeneral.eFixedWorkAmountUnits) As Single
        Select Case pUnits
            Case DalreliaGeneral.eFixedWorkAmountUnits.Minutes
                Return pAmount
            Case DalreliaGeneral.eFixedWorkAmountUnits.Hours
                Return pAmount * MainModule.conMinutesPerHour
            Case DalreliaGeneral.eFixedWorkAmountUnits.Days
                Return pAmount * MainModule.conWorkMinutesPerDay
            Case DalreliaGeneral.eFixedWorkAmountUnits.Weeks
                Return pAmount * MainModule.conWorkMinutesPerWeek5d
            Case DalreliaGeneral.eFixedWorkAmountUnits.Months
                Return pAmount * MainModule.conWorkMinutesPerMonth
            Case Else
                Return pAmount
        End Select
    End Function

    ''' <summary>
    ''' Returns the stored quantity without deriving it again, unlike the AssignedQuantity getter.
    ''' </summary>
    Public Function AssignedQuantitySet() As Single
        Return mAssignedQuantity
    End Function

    ''' <summary>
    ''' The getter has a side effect: for WorkAmountFixed it derives and stores mAssignedQuantity on
    ''' every read. A value put in through the setter is therefore replaced on the next read for
    ''' fixed work.
    ''' </summary>
    Public Property AssignedQuantity() As Single
        Get
            'check for work type
            If Me.mWorkType = DalreliaGeneral.eWorkType.WorkAmountFixed Then
                'calculate assigned quantity for task based on work amount and resource daily amount
                Dim lTaskWorkMinutes As Single = 0
                ' The owner is chosen by mAssignmentType, not by which link is set. A missing
                ' owner or an unknown type returns 0 and leaves the stored quantity untouched.
                If Me.mAssignmentType = DalreliaGeneral.eResourceAssignmentType.Band Then
                    If Me.mBand Is Nothing Then
                        Return 0
                    Else
                        ' Band work days are turned into minutes here and back into days below.
                        ' For a band, lTaskWorkDays therefore equals SpanWorkDays unless that is
                        ' zero or less.
                        lTaskWorkMinutes = mBand.SpanWorkDays(Nothing) * MainModule.conWorkMinutesPerDay
                    End If
                ElseIf Me.mAssignmentType = DalreliaGeneral.eResourceAssignmentType.Task Then
                    If Me.mTask Is Nothing Then
                        Return 0
                    Else
                        lTaskWorkMinutes = mTask.Duration
                    End If
                Else
                    Return 0
                End If
                ' A length of zero or less counts as one minute so the division is never by zero.
                If lTaskWorkMinutes <= 0 Then lTaskWorkMinutes = 1
                Dim lTaskWorkDays As Single = lTaskWorkMinutes / MainModule.conWorkMinutesPerDay
                'calculate budget
                Dim lAmount As Single = ResourceWorkMinutes(mWorkAmount, Me.mWorkAmountUnits)
                Dim lWorkMinutes As Single = ResourceWorkMinutes(mResource.FixedAmountPerDay, mResource.FixedAmountPerDayUnits)
                If lWorkMinutes > 0 Then
                    Dim lDays As Single = lAmount / lWorkMinutes
                    mAssignedQuantity = lDays / lTaskWorkDays
                Else
                    mAssignedQuantity = 0
                End If
            End If
            Return mAssignedQuantity
        End Get
        Set(ByVal Value As Single)
            mAssignedQuantity = Value
        End Set
    End Property

    ''' <summary>
    ''' Same calculation as SetResourcePlannedValueForTask, but the band's length comes from
    ''' SpanWorkDays and the result is also stored in mPlannedValue.
    ''' </summary>
    Public Function SetResourcePlannedValueForBand() As Single
        'calculate resource planned value by resource cost interval (for this band)
        'save planned value for the resource assignment
        mPlannedValue = 0
        'check for work type
        If Me.mWorkType = DalreliaGeneral.eWorkType.WorkAmountFixed Then
            'calculate budget
            Dim lTaskWorkMinutes As Single
            lTaskWorkMinutes = mBand.SpanWorkDays(Nothing) * MainModule.conWorkMinutesPerDay
            If lTaskWorkMinutes <= 0 Then lTaskWorkMinutes = 1
            Dim lTaskWorkDays As Single = lTaskWorkMinutes / MainModule.conWorkMinutesPerDay
            'calculate budget
            Dim lAmount As Single = ResourceWorkMinutes(mWorkAmount, Me.mWorkAmountUnits)
            Dim lWorkMinutes As Single = ResourceWorkMinutes(mResource.FixedAmountPerDay, mResource.FixedAmountPerDayUnits)
            If lWorkMinutes > 0 Then
                Dim lDays As Single = lAmount / lWorkMinutes
                mAssignedQuantity = lDays / lTaskWorkDays
                mPlannedValue = ResourcePlannedValueForBand()
            Else
                mAssignedQuantity = 0
                mPlannedValue = 0
            End If
        Else
            mPlannedValue = ResourcePlannedValueForBand()
        End If

        Return mPlannedValue

    End Function

    ''' <summary>
    ''' Writes one record in this order: record-type byte, ID (Int64), 16 GUID bytes, assignment
    ''' type (Int32), task or band ID (Int64), resource ID (Int64), then quantity, planned value and
    ''' actual cost (Single). After those come work type (Int32), work amount (Single), units
    ''' (Int32), account number through SaveString, and an Int32 end marker. Load reads the same
    ''' order, so the two must change together.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean

        'saves this record and returns true if successful

        Try
            With pBF
                .Write(CByte(eRecordType.recResourceAssignment))
                .Write(mID)
                .Write(mGUID.ToByteArray)
                .Write(CInt(mAssignmentType))
                ' The IDs are taken from the linked objects just before writing, so the record
                ' always carries the object's current ID. Any type other than Task is saved as a
                ' band.
                If mAssignmentType = DalreliaGeneral.eResourceAssignmentType.Task Then
                    If mTask Is Nothing Then
                        mTaskID = 0
                    Else
                        mTaskID = mTask.ID
                    End If
                    .Write(mTaskID)
                Else
                    If mBand Is Nothing Then
                        mBandID = 0
                    Else
                        mBandID = mBand.ID
                    End If
                    .Write(mBandID)
                End If
                If mResource IsNot Nothing Then
                    .Write(mResource.ID)
                Else
                    ' 0L keeps this field eight bytes wide, matching ReadInt64 in Load.
                    .Write(0L)
                End If

                ' Earned value, the accrual fields, the day collections and the totals are not
                ' part of the record.
                .Write(mAssignedQuantity)
                .Write(mPlannedValue)
                .Write(mActualCost)

                .Write(CInt(mWorkType))
                .Write(mWorkAmount)
                .Write(CInt(mWorkAmountUnits))
                SaveString(pBF, mAccountNumber)

                pBF.Write(CInt(eEndRecordType.recResourceAssignment))

            End With

            'success
            Save = True

        Catch ex As Exception

            ' Errors are shown to the user and returned as False instead of being passed on; the
            ' stream may already hold part of the record.
            MsgBox("Error Saving Resource Assignment:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            'failure
            Save = False

        End Try

    End Function

    ''' <summary>
    ''' Reads one record written by Save, in the same order. Only the IDs of the task or band and
    ''' of the resource are read; ResetCollectionsAfterLoad links the objects. Returns False on a
    ''' wrong leading byte, a wrong trailer or any read error.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean

        Dim lByte As Byte
        Dim lEnd As Integer

        Try
            With pBF
                lByte = .ReadByte
                If lByte <> eRecordType.recResourceAssignment Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Resource Assignment - Invalid Record")
                    Return False
                End If
                mID = .ReadInt64
                mGUID = New System.Guid(.ReadBytes(16))
                ' With Option Strict Off, the Int32 values read here and below convert straight
                ' into the enum fields.
                mAssignmentType = .ReadInt32
                ' Only the owner of the saved type has an ID in the record; the other stays 0.
                If mAssignmentType = DalreliaGeneral.eResourceAssignmentType.Task Then
                    mTaskID = .ReadInt64
                    mBandID = 0
                Else
                    mBandID = .ReadInt64
                    mTaskID = 0
                End If
                mResourceID = .ReadInt64

                mAssignedQuantity = .ReadSingle
                mPlannedValue = .ReadSingle
                mActualCost = .ReadSingle

                mWorkType = .ReadInt32
                mWorkAmount = .ReadSingle
                mWorkAmountUnits = .ReadInt32
                mAccountNumber = LoadString(pBF)

                lEnd = .ReadInt32
                ' The end marker confirms that every field was read in the order Save wrote it.
                If lEnd <> eEndRecordType.recResourceAssignment Then
                    MsgBox("Error Reading Resource Assignment Record")
                    Return False
                End If
            End With
            Return True

        Catch ex As Exception
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cResourceAssignment - " & ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Cuts the text from ToString() to pMaxLen characters, including a three-dot suffix. With the
    ''' default of 20, a 25-character text keeps 17 characters plus "...". A pMaxLen below 3 makes
    ''' Remove throw.
    ''' </summary>
    Public Function AssignedResourceNames(Optional ByVal pMaxLen As Integer = 20) As String
        'get resource names
        AssignedResourceNames = ToString()

        'trim if needed
        If AssignedResourceNames.Length > pMaxLen Then
            AssignedResourceNames = AssignedResourceNames.Remove(pMaxLen - 3)
            AssignedResourceNames &= "..."

        End If

    End Function

    Public ReadOnly Property Name() As String
        Get
            If mResource IsNot Nothing Then Return mResource.Name
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Appends the quantity unless it is exactly 1, with up to two decimals and no forced leading
    ''' zero. 2.5 gives Name(2.5) and 0.333 gives Name(.33).
    ''' </summary>
    Public ReadOnly Property NameQty() As String
        Get
            If mResource IsNot Nothing Then
                If mAssignedQuantity <> 1 Then
                    Return mResource.Name & mAssignedQuantity.ToString("(#.##)")
                Else : Return mResource.Name
                End If
            Else : Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Turns the IDs read by Load back into objects and adds this assignment to its task's or
    ''' band's ResourceAssignments. Nothing is linked unless there is a resource ID and a task or
    ''' band ID. The fields are written directly, so the IDs stay as loaded. Load zeroes the ID that
    ''' does not match the saved type, so at most one owner is linked.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pResources As colResources)

        'resets Collections needed after Load
        Dim pAssignment As cResourceAssignment
        Dim pResourceAssignments As colResourceAssignments

        If mTaskID > 0 Or mBandID > 0 Then 'needs to be in both collections
            If mResourceID > 0 Then 'resources are optional
                If mTaskID > 0 Then
                    mTask = pTasks.Item(mTaskID)
                    'add to the task's collection of assignments
                    pResourceAssignments = mTask.ResourceAssignments
                    pAssignment = Me
                    pResourceAssignments.Add(pAssignment)
                End If
                If mBandID > 0 Then
                    mBand = pBands.Item(mBandID)
                    'add to the band's collection of assignments
                    pResourceAssignments = mBand.ResourceAssignments
                    pAssignment = Me
                    pResourceAssignments.Add(pAssignment)
                End If
                mResource = pResources.Item(mResourceID)
                'add to the resource's collection of assignments is done in parent resource
            End If
        End If

    End Sub

    ''' <summary>
    ''' Relinks by ID for a project that has a shadow project. Each ID is looked up first in the
    ''' given collections and then in the master's shadow project. The shadow lookup uses the
    ''' property setters, so if neither lookup finds an object the matching ID is reset to 0.
    ''' </summary>
    Public Sub ResetShadowCollectionsAfterLoad(ByVal pMasterProject As cDalreliaProject, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pResources As colResources)

        'resets Collections needed after Load
        If mTaskID > 0 Then
            ' The field is written directly so mTaskID survives a failed local lookup and is still
            ' there for the shadow lookup.
            mTask = pTasks.Item(mTaskID)
            If mTask IsNot Nothing Then
                'nothing else to do
            Else
                Me.Task = pMasterProject.mShadowProject.Tasks.Item(mTaskID)
            End If
        End If
        If mBandID > 0 Then
            mBand = pBands.Item(mBandID)
            If mBand IsNot Nothing Then
                'nothing else to do
            Else
                Me.Band = pMasterProject.mShadowProject.Bands.Item(mBandID)
            End If
        End If
        ' This method only sets links and adds the assignment to no collection, unlike
        ' ResetCollectionsAfterLoad.
        If mResourceID > 0 Then
            mResource = pResources.Item(mResourceID)
            If mResource Is Nothing Then
                Me.Resource = pMasterProject.mShadowProject.Resources.Item(mResourceID)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the figures and links into a new object that keeps the same ID but gets a new GUID;
    ''' the setters refresh the clone's IDs from the links. The account number, accrual fields, day
    ''' collections and totals are not copied, and the clone joins no collection.
    ''' </summary>
    Public Function Clone() As cResourceAssignment
        Dim pNewAssignment As New cResourceAssignment()
        With pNewAssignment
            .mID = Me.mID
            .mGUID = System.Guid.NewGuid
            .mActualCost = Me.mActualCost
            .mAssignedQuantity = Me.mAssignedQuantity
            .mAssignmentType = Me.mAssignmentType
            .Band = Me.mBand
            .mEarnedValue = Me.mEarnedValue
            .mPlannedValue = Me.mPlannedValue
            .Resource = Me.mResource
            .Task = Me.mTask
            .mWorkAmount = Me.mWorkAmount
            .mWorkAmountUnits = Me.mWorkAmountUnits
            .mWorkType = Me.mWorkType

        End With
        Return pNewAssignment

    End Function

    ''' <summary>
    ''' Same copy, but linked to the given task and resource. The band stays unset while
    ''' mAssignmentType is copied unchanged.
    ''' </summary>
    Public Function Clone(ByVal pNewTask As cTask, ByVal pNewResource As cResource) As cResourceAssignment
        'Used when copying a task, use clone(ByVal pNewBand As cBand, ByVal pNewResource As cResource) to clone band assignment
        Dim pNewAssignment As New cResourceAssignment()
        With pNewAssignment
            .mID = Me.mID
            .mGUID = System.Guid.NewGuid
            .mActualCost = Me.mActualCost
            .mAssignedQuantity = Me.mAssignedQuantity
            .mAssignmentType = Me.mAssignmentType
            .mEarnedValue = Me.mEarnedValue
            .mPlannedValue = Me.mPlannedValue
            .Resource = pNewResource
            .Task = pNewTask
            .mWorkAmount = Me.mWorkAmount
            .mWorkAmountUnits = Me.mWorkAmountUnits
            .mWorkType = Me.mWorkType
        End With
        Return pNewAssignment
    End Function

    ''' <summary>
    ''' Same copy, but linked to the given band and resource. The task stays unset.
    ''' </summary>
    Public Function Clone(ByVal pNewBand As cBand, ByVal pNewResource As cResource) As cResourceAssignment
        'Used when copying a band, use clone(ByVal pNewTas As cTask, ByVal pNewResource As cResource) to clone task assignment
        Dim pNewAssignment As New cResourceAssignment()
        With pNewAssignment
            .mID = Me.mID
            .mGUID = System.Guid.NewGuid
            .mActualCost = Me.mActualCost
            .mAssignedQuantity = Me.mAssignedQuantity
            .mAssignmentType = Me.mAssignmentType
            .mEarnedValue = Me.mEarnedValue
            .mPlannedValue = Me.mPlannedValue
            .Band = pNewBand
            .Resource = pNewResource
            .mWorkAmount = Me.mWorkAmount
            .mWorkAmountUnits = Me.mWorkAmountUnits
            .mWorkType = Me.mWorkType
        End With
        Return pNewAssignment
    End Function

    ''' <summary>
    ''' Relinks a pasted assignment to the target task and looks the resource up in the target
    ''' project by the ID carried over from the source. If the lookup gives Nothing, the setter
    ''' clears mResourceID and no resource registers the assignment.
    ''' </summary>
    Public Sub UpdateResourceAssignmentAfterPaste(ByVal pProject As cDalreliaProject, ByVal pTask As cTask)
        'update the resource assignment to match the task
        Me.mAssignmentType = DalreliaGeneral.eResourceAssignmentType.Task
        Me.Task = pTask
        Me.Resource = pProject.Resources.Item(mResourceID)
        'add the assignment to the resource
        If Me.mTask IsNot Nothing And Me.mResource IsNot Nothing Then
            Me.mResource.ResourceAssignmentAdd(Me)
        End If

    End Sub

    ''' <summary>
    ''' Band version: relinks to the target band and registers with the resource only when both
    ''' links are set.
    ''' </summary>
    Public Sub UpdateResourceAssignmentAfterPaste(ByVal pProject As cDalreliaProject, ByVal pBand As cBand)
        'update the resource assignment to match the band
        Me.mAssignmentType = DalreliaGeneral.eResourceAssignmentType.Band
        Me.Band = pBand
        Me.Resource = pProject.Resources.Item(mResourceID)
        'add the assignment to the resource
        If Me.mBand IsNot Nothing And Me.mResource IsNot Nothing Then
            Me.mResource.ResourceAssignmentAdd(Me)
        End If
    End Sub

    ''' <summary>
    ''' Clears and rebuilds mAssignedDays. When pband is given, only assignments whose task or band
    ''' is that band or one of its sub-bands are filled; the others return the cleared collection.
    ''' Each fill adds to the resource's TotalDaysAssigned and TotalQuantityAssigned, so calling
    ''' this twice for one assignment counts it twice on the resource.
    ''' </summary>
    Public Function SetAssignedDays(Optional ByVal pband As cBand = Nothing) As colResourceAssignedDays

        mAssignedDays.Clear() 'start fresh

        If mAssignmentType = DalreliaGeneral.eResourceAssignmentType.Task Then
            If pband IsNot Nothing Then
                'Only set total assigned days and quantity for the parent band at and below parent band level
                If Me.mTask.Band.ID = pband.ID Then
                    SetAssignedDaysForTask()
                ElseIf Me.mTask.Band.IsSubBandOf(pband) Then
                    SetAssignedDaysForTask()
                End If
            Else
                SetAssignedDaysForTask()
            End If
        ElseIf mAssignmentType = DalreliaGeneral.eResourceAssignmentType.Band Then
            If pband IsNot Nothing Then
                'Only set total assigned days and quantity for the parent band at and below parent band level
                If pband.ID = Me.mBand.ID Then
                    SetAssignedDaysForBand()
                ElseIf Me.mBand.IsSubBandOf(pband) Then
                    SetAssignedDaysForBand()
                End If
            Else
                SetAssignedDaysForBand()
            End If
        End If

        Return mAssignedDays

    End Function

    ''' <summary>
    ''' Every working day of the task counts as assigned, and each day is stored with a per-day
    ''' quantity that depends on the cost interval.
    ''' </summary>
    Private Sub SetAssignedDaysForTask()

        Dim lTaskDays As colDays

        lTaskDays = mTask.WorkDays()
        'count assigned days for this resource assignments
        mTotalDaysAssigned = lTaskDays.Count
        Dim lQuantity As Single

        'calculate number of quantity based on cost interval
        If mResource.CostInterval = DalreliaGeneral.eResourceCostInterval.perActivity Then
            mTotalQuantityAssigned = Me.mAssignedQuantity
            lQuantity = mTotalQuantityAssigned / mTotalDaysAssigned
        Else
            mTotalQuantityAssigned = mTotalDaysAssigned * Me.mAssignedQuantity
            lQuantity = Me.mAssignedQuantity
        End If
        With Me.mResource
            ' Added rather than assigned, because the resource sums these over all of its
            ' assignments.
            .TotalDaysAssigned += mTotalDaysAssigned
            .TotalQuantityAssigned += mTotalQuantityAssigned
        End With
        'update resource assignment days for the collection
        mAssignedDays.Add(lTaskDays, Me.mResource, lQuantity)

    End Sub

    ''' <summary>
    ''' Picks which days count by the resource's cost interval. Effort intervals use the band's
    ''' working span days and span intervals use all span days. Per hour, per day and the intervals
    ''' ending in WFDR use the working days of the tasks in the band and its sub-bands. The per-day
    ''' quantity is then the total quantity divided by the day count.
    ''' </summary>
    Private Sub SetAssignedDaysForBand()

        Dim lQuantity As Single
        Dim lBandDays As colDays

        If Me.mBand Is Nothing Then Exit Sub
        If Me.mResource Is Nothing Then Exit Sub

        With mResource
            Select Case .CostInterval
                Case DalreliaGeneral.eResourceCostInterval.perEffortDay, _
                     DalreliaGeneral.eResourceCostInterval.perEffortHour, _
                     DalreliaGeneral.eResourceCostInterval.perEffortWeek
                    lBandDays = mBand.WorkDaysForBandSpan
                    'count assigned days for this resource assignments
                    mTotalDaysAssigned = lBandDays.Count
                    mTotalQuantityAssigned = mTotalDaysAssigned * Me.mAssignedQuantity
                Case DalreliaGeneral.eResourceCostInterval.perSpanHour, _
                     DalreliaGeneral.eResourceCostInterval.perSpanDay, _
                     DalreliaGeneral.eResourceCostInterval.perSpanWeek, _
                     DalreliaGeneral.eResourceCostInterval.perSpanMonth
                    lBandDays = mBand.SpanDaysForBandSpan
                    'count assigned days for this resource assignments
                    mTotalDaysAssigned = lBandDays.Count
                    mTotalQuantityAssigned = mTotalDaysAssigned * Me.mAssignedQuantity
                Case DalreliaGeneral.eResourceCostInterval.perHour, _
                     DalreliaGeneral.eResourceCostInterval.perDay, _
                     DalreliaGeneral.eResourceCostInterval.perEffortWorkWeekWFDR, _
                     DalreliaGeneral.eResourceCostInterval.perEffortWorkWeek6dWFDR, _
                     DalreliaGeneral.eResourceCostInterval.perEffortFullWeekWFDR, _
                     DalreliaGeneral.eResourceCostInterval.perEffortMonthWFDR
                    lBandDays = mBand.WorkDaysForBandAndSubBandTasks
                    'count assigned days for this resource assignments
                    mTotalDaysAssigned = lBandDays.Count
                    mTotalQuantityAssigned = mTotalDaysAssigned * Me.mAssignedQuantity
                ' perActivity totals by task count, not by day: 3 tasks at quantity 1 over 6 days
                ' give a total of 3 and 0.5 per day.
                Case DalreliaGeneral.eResourceCostInterval.perActivity
                    Dim lBandTaskCount As Integer = mBand.BandAndSubBandTaskCount
                    lBandDays = mBand.WorkDaysForBandAndSubBandTasks
                    If lBandDays.Count > 0 Then
                        'count assigned days for this resource assignments
                        mTotalDaysAssigned = lBandDays.Count
                        mTotalQuantityAssigned = lBandTaskCount * Me.mAssignedQuantity
                    Else
                        lQuantity = Me.mAssignedQuantity
                    End If
                Case Else
                    lBandDays = mBand.WorkDaysForBandSpan
                    'count assigned days for this resource assignments
                    mTotalDaysAssigned = lBandDays.Count
                    mTotalQuantityAssigned = mTotalDaysAssigned * Me.mAssignedQuantity
            End Select
            .TotalDaysAssigned += mTotalDaysAssigned
            .TotalQuantityAssigned += mTotalQuantityAssigned
        End With

        ' The per-day share stored with each day comes from the total, not straight from
        ' mAssignedQuantity.
        lQuantity = mTotalQuantityAssigned / mTotalDaysAssigned

        'update resource assignment days for the collection
        Me.mAssignedDays.Add(lBandDays, Me.mResource, lQuantity)

    End Sub

    ''' <summary>
    ''' Mirrors SetAssignedDays for worked days. It applies the same band filter and the same
    ''' build-up onto the resource's TotalDaysWorked and TotalQuantityWorked.
    ''' </summary>
    Public Function SetWorkedDays(Optional ByVal pband As cBand = Nothing) As colResourceAssignedDays

        mWorkedDays.Clear() 'start fresh
        If mAssignmentType = DalreliaGeneral.eResourceAssignmentType.Task Then
            If pband IsNot Nothing Then
                'Only set total assigned days and quantity for the parent band at and below parent band level
                If Me.mTask.Band.ID = pband.ID Then
                    SetWorkedDaysForTask()
                ElseIf Me.mTask.Band.IsSubBandOf(pband) Then
                    SetWorkedDaysForTask()
                End If
            Else
                SetWorkedDaysForTask()
            End If
        ElseIf mAssignmentType = DalreliaGeneral.eResourceAssignmentType.Band Then
            If pband IsNot Nothing Then
                'Only set total assigned days and quantity for the parent band at and below parent band level
                If pband.ID = Me.mBand.ID Then
                    SetWorkedDaysForBand()
                ElseIf Me.mBand.IsSubBandOf(pband) Then
                    SetWorkedDaysForBand()
                End If
            Else
                SetWorkedDaysForBand()
            End If
        End If

        Return mWorkedDays

    End Function

    Private Sub SetWorkedDaysForTask()
        Dim lAllDays As colDays = mTask.WorkDays
        ' The first WorkDurationActualDays working days of the task, in DayList order, count as
        ' worked. CInt rounds to the nearest whole number with ties to even, so 2.6 gives 3 days
        ' and 2.5 gives 2. Below one day nothing is recorded.
        Dim lActualDurationActualDays As Integer = CInt(mTask.WorkDurationActualDays)
        If lActualDurationActualDays >= 1 Then
            Dim lActualDays As New colDays
            For i As Integer = 0 To lActualDurationActualDays - 1
                Dim pDay As cCalendarDay = lAllDays.DayList(i)
                lActualDays.Add(pDay)
            Next

            Dim lDaysWorked As Integer = lActualDays.Count
            If lDaysWorked > 0 Then
                Dim lQuantity As Single
                ' Example: perActivity quantity 1 over 5 task days gives 0.2 per day, so 3 worked
                ' days add 0.6 to the resource.
                lQuantity = Me.mAssignedQuantity

                'calculate total days worked for the resource
                With mResource
                    .TotalDaysWorked += lDaysWorked
                    If .CostInterval = DalreliaGeneral.eResourceCostInterval.perActivity Then 'Quantity does not accumlate by day worked if Activty
                        lQuantity = Me.mAssignedQuantity / lAllDays.Count  'If activity, Quantity = mAssignedQuantity / assigned days
                    End If

                    'calculate total Quantity worked for the resource
                    .TotalQuantityWorked += lDaysWorked * lQuantity
                End With

                'update resource assignment days for the collection
                Me.mWorkedDays.Add(lActualDays, Me.mResource, lQuantity)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Marks a leading run of the band's days as worked, using the same day set for each cost
    ''' interval as SetAssignedDaysForBand. It then adds the day count and quantity onto the
    ''' resource.
    ''' </summary>
    Private Sub SetWorkedDaysForBand()

        Dim lBandDays As colDays
        Dim lAssignedDays As New colDays()
        If Me.mBand Is Nothing Then Exit Sub
        If Me.mResource Is Nothing Then Exit Sub

        With mResource
            Dim lResourceDaysAssigned As Single
            Dim lDayWorkedFactor As Single
            Select Case .CostInterval
                Case DalreliaGeneral.eResourceCostInterval.perSpanHour, _
                     DalreliaGeneral.eResourceCostInterval.perSpanDay, _
                     DalreliaGeneral.eResourceCostInterval.perSpanWeek, _
                     DalreliaGeneral.eResourceCostInterval.perSpanMonth
                    lBandDays = mBand.SpanDaysForBandSpan
                    Dim BandDaysComplete As Integer = 0
                    Dim BandDuration As Integer
                    Dim BandDurationComplete As Integer
                    Dim BandPercentComplete As Single
                    With mBand
                        BandDuration = .Progress(True).DurationDays
                        BandDurationComplete = .Progress(False).DurationDaysComplete
                        BandPercentComplete = .Progress(False).PercentComplete

                    End With

                    lDayWorkedFactor = Me.mAssignedQuantity
                    ' Span intervals scale the day count by the band's percent-complete value, and
                    ' the loop below rounds up. 10 days with a value of 0.35 give 3.5, so 4 days
                    ' are marked.
                    lResourceDaysAssigned = lBandDays.Count * BandPercentComplete

                    If mResource.CostInterval = DalreliaGeneral.eResourceCostInterval.perActivity Then
                        lDayWorkedFactor /= BandDuration
                    End If

                    'start with first day
                    For Each day As cCalendarDay In lBandDays.DayList
                        'Store only assigned days
                        If BandDaysComplete < lResourceDaysAssigned Then
                            BandDaysComplete += 1
                            Me.mWorkedDays.Add(day, Me.mResource, lDayWorkedFactor)
                        Else
                            Exit For
                        End If
                    Next

                    'total days completed
                    .TotalDaysWorked += BandDaysComplete

                    .TotalQuantityWorked += BandDaysComplete * lDayWorkedFactor

                Case DalreliaGeneral.eResourceCostInterval.perEffortDay, _
                     DalreliaGeneral.eResourceCostInterval.perEffortHour, _
                     DalreliaGeneral.eResourceCostInterval.perEffortWeek
                    ' Effort intervals mark as many working span days as the band's
                    ' DurationDaysComplete, limited by the days in the list. The resource totals,
                    ' however, add DurationDaysComplete itself.
                    lBandDays = mBand.WorkDaysForBandSpan
                    Dim BandDaysComplete As Integer = 0
                    Dim BandDuration As Integer
                    Dim BandDurationComplete As Integer
                    Dim BandPercentComplete As Single
                    With mBand
                        BandDuration = .Progress(True).DurationDays
                        BandDurationComplete = .Progress(False).DurationDaysComplete
                        BandPercentComplete = .Progress(False).PercentComplete

                    End With

                    lDayWorkedFactor = Me.mAssignedQuantity

                    If mResource.CostInterval = DalreliaGeneral.eResourceCostInterval.perActivity Then
                        lDayWorkedFactor /= lBandDays.Count
                    End If

                    'start with first day
                    For Each day As cCalendarDay In lBandDays.DayList
                        'Store only assigned days
                        If BandDaysComplete < BandDurationComplete Then
                            BandDaysComplete += 1
                            Me.mWorkedDays.Add(day, Me.mResource, lDayWorkedFactor)
                        Else
                            Exit For
                        End If
                    Next

                    'total days completed
                    .TotalDaysWorked += BandDurationComplete

                    .TotalQuantityWorked += BandDurationComplete * lDayWorkedFactor
                Case Else
                    ' All other intervals, perActivity included, use the working days of the tasks
                    ' in the band and its sub-bands, rounded up by the same percent-complete rule
                    ' as the span case. For perActivity the per-day factor is the quantity divided
                    ' by the band's DurationDays.
                    lBandDays = mBand.WorkDaysForBandAndSubBandTasks
                    Dim BandDaysComplete As Integer = 0
                    Dim BandDuration As Integer
                    Dim BandDurationComplete As Integer
                    Dim BandPercentComplete As Single
                    With mBand
                        BandDuration = .Progress(True).DurationDays
                        BandDurationComplete = .Progress(False).DurationDaysComplete
                        BandPercentComplete = .Progress(False).PercentComplete

                    End With

                    lDayWorkedFactor = Me.mAssignedQuantity
                    lResourceDaysAssigned = lBandDays.Count * BandPercentComplete

                    If mResource.CostInterval = DalreliaGeneral.eResourceCostInterval.perActivity Then
                        lDayWorkedFactor /= BandDuration
                    End If

                    'start with first day
                    For Each day As cCalendarDay In lBandDays.DayList
                        'Store only assigned days
                        If BandDaysComplete < lResourceDaysAssigned Then
                            BandDaysComplete += 1
                            Me.mWorkedDays.Add(day, Me.mResource, lDayWorkedFactor)
                        Else
                            Exit For
                        End If
                    Next

                    'total days completed
                    .TotalDaysWorked += BandDaysComplete

                    .TotalQuantityWorked += BandDaysComplete * lDayWorkedFactor
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Identifies this object across copies: both constructors and every Clone make a new GUID, and
    ''' Load restores the saved one.
    ''' </summary>
    Public Property gID() As System.Guid
        Get
            Return mGUID
        End Get
        Set(ByVal value As System.Guid)
            mGUID = value
        End Set
    End Property

    Public ReadOnly Property globalID() As String
        Get
            ' String form of the same GUID, for callers that need text rather than a Guid.
            Return mGUID.ToString()
        End Get
    End Property

End Class
