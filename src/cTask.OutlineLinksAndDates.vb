' Holds the scheduling side of a task: earned-value totals, accrual labels, chart visibility
' tests, outline numbering, predecessor and successor links, early-start limits from
' relationships, calendar stepping, and start and finish dates. Every date setter keeps a Date
' field (scheduled or actual) in step with a cCalendarDay reference taken from mProject.ProjSpan,
' and most of them pass the new and previous day to mBand.CheckSpanStart or CheckSpanEnd before
' stamping mModified. The calendar helpers branch on mDurationType: WorkTime goes through ProjSpan
' with mTaskCalendarZid, and other types use plain calendar days. Outline members forward to
' oOutline, which only the OutlineNumber and OutlineLevel setters create when it is Nothing.
#Region " Imports "
Imports System.Data.SqlTypes
Imports System.Windows.Forms.ComboBox
#End Region

Partial Public Class cTask

    'For RLIS

    ''' <summary>
    ''' Reset all Actual Costs to 0 and clear the ActualCosts collection  
    ''' </summary>
    Public Sub ClearActualCosts()
        ' Only the per-task figure and the collection are reset; ActualTaskResourceCost and
        ' ActualTotalCost keep their values.
        mActualTaskCost = 0
        mActualCosts.Clear()
    End Sub
    ''' <summary>
    ''' Reset all Planned Values to 0 and clear the PlannedValues collection  
    ''' </summary>
    Public Sub ClearPlannedValues()
        ' Only the per-task figure and the collection are reset; PlannedTaskResourceValue and
        ' PlannedTotalValue keep their values.
        mPlannedTaskValue = 0
        mPlannedValues.Clear()
    End Sub
    ''' <summary>
    ''' Value calculated from resource Planned Value
    ''' </summary>
    Public Property PlannedTaskResourceValue() As Single
        Get
            Return mPlannedTaskResourceValue
        End Get
        Set(ByVal value As Single)
            mPlannedTaskResourceValue = value
        End Set
    End Property
    ''' <summary>
    ''' Value calculated from resource Earned Value
    ''' </summary>
    Public Property EarnedTaskResourceValue() As Single
        Get
            Return mEarnedTaskResourceValue
        End Get
        Set(ByVal value As Single)
            mEarnedTaskResourceValue = value
        End Set
    End Property
    ''' <summary>
    ''' Value calculated from resource Actual Cost
    ''' </summary>
    Public Property ActualTaskResourceCost() As Single
        Get
            Return mActualTaskResourceCost
        End Get
        Set(ByVal value As Single)
            mActualTaskResourceCost = value
        End Set
    End Property

    ''' <summary>
    ''' Cumulative of all Planned Values to date
    ''' </summary>
    Public Property PlannedTotalValue() As Single
        Get
            Return mPlannedTotalValue
        End Get
        Set(ByVal value As Single)
            mPlannedTotalValue = value
        End Set
    End Property
    ''' <summary>
    ''' Cumulative of all Earned Values to date
    ''' </summary>
    Public Property EarnedTotalValue() As Single
        Get
            Return mEarnedTotalValue
        End Get
        Set(ByVal value As Single)
            mEarnedTotalValue = value
        End Set
    End Property
    ''' <summary>
    ''' Cumulative of all Actual Cost to date
    ''' </summary>
    Public Property ActualTotalCost() As Single
        Get
            Return mActualTotalCost
        End Get
        Set(ByVal value As Single)
            mActualTotalCost = value
        End Set
    End Property
    Public Property AccrualMethod() As eAccrualMethod
        Get
            Return mAccrualMethod
        End Get
        Set(ByVal value As eAccrualMethod)
            mAccrualMethod = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a trimmed Accrual Method name 
    ''' </summary>
    Public Function AccrualMethodName() As String
        ' Each explicit accrual value maps to a fixed label, and OnFinish yields "OnComplete"
        ' rather than "OnFinish".
        Select Case mAccrualMethod
            Case eAccrualMethod.OnStart
                Return "OnStart"
            Case eAccrualMethod.OnFinish
                Return "OnComplete"
            Case eAccrualMethod.On50PctComplete
                Return "On1/2Complete"
            Case eAccrualMethod.OnPctComplete
                Return "On%Complete"
            Case eAccrualMethod.OnDate
                Return "OnDate"
            Case Else
                ' Any other accrual value falls back on the band: "ByBand" when its
                ' AccountingMethod is Band, "On%Complete" for any other band method, and
                ' "OnComplete" when the task has no band, which is the same label OnFinish gives.
                If mBand IsNot Nothing Then
                    If mBand.AccountingMethod = eAccountingMethod.Band Then
                        Return "ByBand"
                    Else
                        Return "On%Complete"
                    End If
                Else
                    Return "OnComplete"
                End If
        End Select
    End Function
    Public Property Priority() As Int32
        Get
            Return mPriority
        End Get
        Set(ByVal value As Int32)
            mPriority = value
        End Set
    End Property
    Public Property Task_Type() As Int32
        Get
            Return mTask_Type
        End Get
        Set(ByVal value As Int32)
            mTask_Type = value
        End Set
    End Property
    Public Property Milestone() As Boolean
        Get
            Return mMileStone
        End Get
        Set(ByVal value As Boolean)
            mMileStone = value
        End Set
    End Property
    ''' <summary>
    ''' A task without a band counts as expanded, so band-less tasks are never hidden by a collapse
    ''' check.
    ''' </summary>
    Public ReadOnly Property IsBandExpanded As Boolean
        Get
            If mBand Is Nothing Then Return True
            If mBand.IsExpanded Then Return True
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Default indexed property that decides visibility for a given display row instead of the
    ''' task's own row, testing in order: chart row present, activity display filter, then printing
    ''' row range or screen row visibility, and last the horizontal overlap with the chart.
    ''' </summary>
    Default Public ReadOnly Property IsVisible(ByVal pDisplayChartRow As cChartRow _
                  , ByVal pChartStartXOffset As Integer _
                  , ByVal pChartZoomWidth As Integer _
                  , ByVal pHideTasksForClassesNotSelected As Boolean _
                  , Optional ByVal pStart As Integer = Int32.MinValue _
                  , Optional ByVal pEnd As Integer = Int32.MinValue) As Boolean
        Get
            Dim wChartRowNum As Integer
            Dim wScaleX As Single
            wScaleX = mProject.mScaleX
            ' Int32.MinValue is the "not supplied" sentinel; the extent is then derived from the
            ' start day's left pixel and the finish day's right pixel, shifted by the chart offset
            ' and scaled by mProject.mScaleX. For example, XStartPixels 300, offset 100 and scale
            ' 0.5 give pStart 100.
            If pStart = Int32.MinValue Then pStart = CInt((mStartDay.XStartPixels - pChartStartXOffset) * wScaleX)
            If pEnd = Int32.MinValue Then pEnd = CInt((mFinishDay.XEndPixels - pChartStartXOffset) * wScaleX)
            ' A task with no chart row of its own is hidden, even when a display row is passed in.
            If mChartRow Is Nothing Then Return False

            ' Hiding applies only when the caller asks for it and the task's properties have
            ' DisplayActivities off.
            If Not mProperties.DisplayActivities And pHideTasksForClassesNotSelected Then Return False
            ' While printing, the row must be visible, the band expanded, and the row number
            ' inside sPrintPageFirstRow to sPrintPageLastRow inclusive before the horizontal test
            ' runs.
            If sPrinting Then
                If Not pDisplayChartRow.IsVisible Or Not mBand.IsExpanded Then Return False
                wChartRowNum = pDisplayChartRow.ChartRowNumber
                If wChartRowNum >= sPrintPageFirstRow And wChartRowNum <= sPrintPageLastRow Then
                    Return TaskSpanOnPage(pChartZoomWidth, pStart, pEnd)
                Else
                    Return False
                End If
            Else
                ' On screen only row visibility and horizontal overlap count; band expansion is
                ' not checked in this branch.
                If pDisplayChartRow.IsVisible Then
                    Return TaskSpanOnPage(pChartZoomWidth, pStart, pEnd)
                Else
                    Return False
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same sequence of checks as the overload above, but it uses the task's own mChartRow for the
    ''' visibility test and reads the row number from ChartRow.
    ''' </summary>
    Default Public ReadOnly Property IsVisible(ByVal pChartStartXOffset As Integer _
                  , ByVal pChartZoomWidth As Integer _
                  , ByVal pHideTasksForClassesNotSelected As Boolean _
                  , Optional ByVal pStart As Integer = Int32.MinValue _
                  , Optional ByVal pEnd As Integer = Int32.MinValue) As Boolean
        Get
            Dim wChartRowNum As Integer
            Dim wScaleX As Single
            wScaleX = mProject.mScaleX
            If pStart = Int32.MinValue Then pStart = CInt((mStartDay.XStartPixels - pChartStartXOffset) * wScaleX)
            If pEnd = Int32.MinValue Then pEnd = CInt((mFinishDay.XEndPixels - pChartStartXOffset) * wScaleX)
            If mChartRow Is Nothing Then Return False
            If Not mProperties.DisplayActivities And pHideTasksForClassesNotSelected Then Return False
            If sPrinting Then
                If Not mChartRow.IsVisible Or Not mBand.IsExpanded Then Return False
                wChartRowNum = ChartRow.ChartRowNumber
                If wChartRowNum >= sPrintPageFirstRow And wChartRowNum <= sPrintPageLastRow Then
                    Return TaskSpanOnPage(pChartZoomWidth, pStart, pEnd)
                Else
                    Return False
                End If
            Else
                If mChartRow.IsVisible Then
                    Return TaskSpanOnPage(pChartZoomWidth, pStart, pEnd)
                Else
                    Return False
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Built from Start and Finish, which prefer actual dates over scheduled ones, so the span
    ''' includes any time of day that the finish setters put on the finish.
    ''' </summary>
    Public ReadOnly Property TaskTimeSpan() As TimeSpan
        Get
            Return Finish.Subtract(Start)
        End Get
    End Property
    ''' <summary>
    ''' Overlap test against a chart band from 0 to pChartZoomWidth: the bar counts when it starts
    ''' left of the right edge and ends right of the left edge. With width 800, a start of -50 and
    ''' an end of 20 give True; a start of 800 or an end of 0 gives False.
    ''' </summary>
    Public ReadOnly Property TaskSpanOnPage(ByVal pChartZoomWidth As Integer, ByVal pXstart As Integer, ByVal pXend As Integer) As Boolean
        Get
            If pXstart < pChartZoomWidth And pXend > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    Public Property PreLeveledStart() As Date
        Get
            Return mPreleveledStart
        End Get
        Set(ByVal value As Date)
            ' Only the date part is stored; any time of day is dropped.
            mPreleveledStart = value.Date
        End Set
    End Property
    Public Property PreLeveledFinish() As Date
        Get
            Return mPreleveledFinish
        End Get
        Set(ByVal value As Date)
            ' Only the date part is stored; any time of day is dropped.
            mPreleveledFinish = value.Date
        End Set
    End Property
    ''' <summary>
    ''' The getter ignores the stored value and derives the percentage from the durations,
    ''' overwriting mPercentComplete as a side effect, so a value written through the setter lasts
    ''' only until the next read.
    ''' </summary>
    Public Property PercentComplete() As Int32
        Get
            Dim wPercent As Int32 = 0
            ' Also covers a zero duration with zero complete, which returns 100 before any
            ' division can happen.
            If mDurationComplete >= mDuration Then Return 100
            ' For example, mDurationComplete 150 with mDuration 600 gives 25; CInt rounds to the
            ' nearest whole number, and halves go to the even number.
            If mDuration > 0 Then wPercent = CInt(mDurationComplete / mDuration * 100)
            mPercentComplete = wPercent
            Return wPercent
        End Get
        Set(ByVal value As Int32)
            mPercentComplete = value
        End Set
    End Property

    Public Property PercentWorkComplete() As Int32
        Get
            Return mPercentWorkComplete
        End Get
        Set(ByVal value As Int32)
            mPercentWorkComplete = value
        End Set
    End Property
 
 
    ''' <summary>
    ''' pWidth is first used as a level for OutlineStringAtLevel; an empty outline string at that
    ''' level gives an empty result without formatting.
    ''' </summary>
    Public Function OutlineNumberConstantWidthPerLevel(ByVal pWidth As Integer) As String
        If oOutline.OutlineStringAtLevel(pWidth) = "" Then Return ""
        Return oOutline.OutlineNumberConstantWidthPerLevel(pWidth)
    End Function
    Public Property OutlineNumber() As String
        Get
            ' Reading this needs oOutline to exist already; only the OutlineNumber and
            ' OutlineLevel setters create it.
            Return oOutline.OutlineNumberString
        End Get
        Set(ByVal value As String)
            ' The outline object is created on first write and then rebuilt from the dotted number
            ' string.
            If oOutline Is Nothing Then oOutline = New cOutline
            oOutline.CreateOutlineFromNumberString = value
        End Set
    End Property
    Public Property OutlineString() As String
        Get
            Return mOutlineString
        End Get
        Set(ByVal value As String)
            mOutlineString = value
        End Set
    End Property
    Public Function MspOutlineNumber() As String
        Dim wString As String
        ' The task's own ID, formatted without decimals, is appended to the band's number, so band
        ' "1.2" and mID 7 give "1.2.7"; this needs mBand to be set.
        wString = mBand.MspOutlineNumber & "." & Strings.Format(mID, "0")
        Return wString
    End Function
    Public Function MspOutlineLevel() As Integer
        Dim wLevel As Integer
        ' A task always sits one level below its band.
        wLevel = mBand.MspOutlineLevel + 1
        Return wLevel
    End Function
    Public Function OutlineKey(ByVal pDalreliaGroupToLevel As Integer) As String
        ' Delegates to oOutline, so the result is whatever the outline object builds for the given
        ' grouping level.
        Return oOutline.OutlineKey(pDalreliaGroupToLevel)
    End Function
    Public Sub SetOutlineLevel()
        oOutline.SetLevel()
    End Sub
    Public Property OutlineLevel() As Integer
        Get
            Return oOutline.Level
        End Get
        Set(ByVal value As Integer)
            If oOutline Is Nothing Then oOutline = New cOutline
            oOutline.Level = value
        End Set
    End Property
    Public Function OutlineStringForLevel(ByVal pLevel As Integer) As String
        Return oOutline.OutlineStringForLevel(pLevel)
    End Function
    Public Function OutlineStringAtLevel(ByVal pLevel As Integer) As String
        Return oOutline.OutlineStringAtLevel(pLevel)
    End Function
    Public Function OutlineParent() As String
        Return oOutline.Parent
    End Function
    Public Property Summary() As Boolean
        Get
            Return mSummary
        End Get
        Set(ByVal value As Boolean)
            mSummary = value
        End Set
    End Property
    Public Property Properties() As cProperties
        Get
            Return mProperties
        End Get
        Set(ByVal value As cProperties)
            ' A Nothing value is ignored and the current properties are kept.
            If value Is Nothing Then
            Else
                ' The first assignment only stores the object and leaves the name note and
                ' milestone settings untouched.
                If mProperties Is Nothing Then
                    mProperties = value
                Else
                    ' Switching to properties with a different ID resets the task name note to
                    ' that object's milestone or task default, chosen by mMileStone, and replaces
                    ' mPropertiesMileStone with its MileStoneDefault; the same ID only swaps the
                    ' reference and keeps both.
                    If Not mProperties.ID = value.ID Then
                        mProperties = value
                        If mMileStone Then
                            mTaskName.PropertiesNote = value.MileStoneNameDefault
                        Else
                            mTaskName.PropertiesNote = value.TaskNameDefault
                        End If
                        mPropertiesMileStone = value.MileStoneDefault
                    Else
                        mProperties = value
                    End If
                End If
                ' mPropertiesID mirrors the ID of the properties now held.
                If mProperties Is Nothing Then
                    mPropertiesID = 0
                Else
                    mPropertiesID = mProperties.ID
                End If
            End If
        End Set
    End Property

    Public Property PropertiesMileStone() As cPropertiesMileStone
        Get
            Return mPropertiesMileStone
        End Get
        Set(ByVal value As cPropertiesMileStone)
            mPropertiesMileStone = value
        End Set
    End Property
    Public Property Successors() As colTasks
        Get
            Return mSuccessors
        End Get
        Set(ByVal value As colTasks)
            ' The collection is renamed with this task's ID, so mID should already be set when the
            ' collection is assigned.
            mSuccessors = value
            mSuccessors.Name = "Task:" & mID.ToString & " Succs"
        End Set
    End Property
    Public Property CumulativePredList() As colIDs
        Get
            Return mCumulativePredList
        End Get
        Set(ByVal pColIDs As colIDs)
            mCumulativePredList = pColIDs
        End Set
    End Property
    Public Property Predecessors() As colTasks
        Get
            Return mPredecessors
        End Get
        Set(ByVal value As colTasks)
            mPredecessors = value
            ' Same naming rule as Successors, using a " Preds" suffix.
            mPredecessors.Name = "Task:" & mID.ToString & " Preds"
        End Set
    End Property
    '''<summary>
    ''' Calculates the maximum ES for a successor relative a predecessor 
    ''' </summary>
    Public Function MaxESForSuccRelativeToPred(ByVal pSuccessor As cTask) As Date
        Dim wESDate As Date
        Dim wESDate2 As Date
        Dim wDate As Date
        Dim wDateTime As DateTime = Nothing
        wESDate = System.DateTime.MinValue
        For Each wRel As cRelationship In pSuccessor.TaskRelationships.RelationsList
            With wRel
                If wRel.PredecessorID = mID Then 'only looking to find a constraint due to a preceding task
                    If wRel.RelationShipType = eRelationType.FinishToStart Then 'FinishToStart
                        'look for the earliest first date after the finish of this task
                        If Completed Then  'cant start until tomorrow
                            ' For a completed task the lag is counted from its early start;
                            ' otherwise it is counted from the next date after its early finish,
                            ' which is the next work date for WorkTime tasks and the next calendar
                            ' day otherwise.
                            wDateTime = mEarlyStart
                        Else
                            wDateTime = NextDateFromDate(mEarlyFinish.Date)
                        End If
                        ' GetDateFromDateAndDuration applies the link's lag to the chosen base
                        ' date.
                        wESDate2 = GetDateFromDateAndDuration(wDateTime, .LagDays)
                    ElseIf wRel.RelationShipType = eRelationType.StartToStart Then  'StartToStart
                        wESDate2 = GetDateFromDateAndDuration(mEarlyStart, .LagDays)
                    ElseIf wRel.RelationShipType = eRelationType.FinishToFinish Then 'FinishToFinish
                        'find the start date when a successor would finish at the same date as this finishes
                        wDate = GetDateFromDateAndDuration(mEarlyFinish, .LagDays)
                        ' The successor's start is found by backing its remaining duration off the
                        ' target finish, which is this task's early finish plus the lag.
                        wESDate2 = pSuccessor.StartDateFromEndDateAndDurationRemaining(wDate)
                    Else 'StartToFinish
                        'find the start date when a successor would finish after this starts
                        wDate = GetDateFromDateAndDuration(mEarlyStart, .LagDays)
                        ' Here the target finish is this task's early start plus the lag, and the
                        ' successor's start is again backed off from it.
                        wESDate2 = pSuccessor.StartDateFromEndDateAndDurationRemaining(wDate)
                    End If
                    ' The most restrictive link wins; if one link gives day 12 and another day 9,
                    ' the result is day 12.
                    If wESDate2 > wESDate Then wESDate = wESDate2
                End If
            End With
        Next
        Return wESDate
    End Function
    ''' <summary>
    ''' Same calculation as MaxESForSuccRelativeToPred, but each link it uses is recorded in the
    ''' caller's pPathLinks under the relationship ID, and links already recorded are skipped, so a
    ''' list shared across calls lets each link count once.
    ''' </summary>
    Public Function MaxESForSuccRelativeToPred2(ByVal pSuccessor As cTask, ByVal pPathLinks As SortedList(Of String, cRelationship)) As Date
        Dim wESDate As Date
        Dim wESDate2 As Date
        Dim wDate As Date
        Dim wDateTime As DateTime = Nothing
        wESDate = System.DateTime.MinValue
        For Each wRel As cRelationship In pSuccessor.TaskRelationships.RelationsList
            With wRel
                If pPathLinks.ContainsKey(wRel.ID) = False Then
                    If wRel.PredecessorID = mID Then 'only looking to find a constraint due to a preceding task
                        ' The link is recorded before its date is computed, and the caller's list
                        ' is changed by this call.
                        pPathLinks.Add(wRel.ID, wRel)
                        If wRel.RelationShipType = eRelationType.FinishToStart Then 'FinishToStart
                            'look for the earliest first date after the finish of this task
                            If Completed Then  'cant start until tomorrow
                                wDateTime = mEarlyStart
                            Else
                                wDateTime = NextDateFromDate(mEarlyFinish.Date)
                            End If
                            wESDate2 = GetDateFromDateAndDuration(wDateTime, .LagDays)
                        ElseIf wRel.RelationShipType = eRelationType.StartToStart Then  'StartToStart
                            wESDate2 = GetDateFromDateAndDuration(mEarlyStart, .LagDays)
                        ElseIf wRel.RelationShipType = eRelationType.FinishToFinish Then 'FinishToFinish
                            'find the start date when a successor would finish at the same date as this finishes
                            wDate = GetDateFromDateAndDuration(mEarlyFinish, .LagDays)
                            wESDate2 = pSuccessor.StartDateFromEndDateAndDurationRemaining(wDate)
                        Else 'StartToFinish
                            'find the start date when a successor would finish after this starts
                            wDate = GetDateFromDateAndDuration(mEarlyStart, .LagDays)
                            wESDate2 = pSuccessor.StartDateFromEndDateAndDurationRemaining(wDate)
                        End If
                        If wESDate2 > wESDate Then wESDate = wESDate2
                    End If
                End If
            End With
        Next
        Return wESDate
    End Function
    Public Function TaskDaysBetweenDates(ByVal pStartDate As Date, ByVal pEndDate As Date) As Single
        If mDurationType = eDurationType.WorkTime Then
            ' For WorkTime the work-day count from the project span, called with a final argument
            ' of 0, is reduced by one; other duration types return elapsed days including
            ' fractions, so 36 hours apart gives 1.5.
            Return mProject.ProjSpan.WorkDaysBetweenDates(mTaskCalendarZid, pStartDate, pEndDate, 0) - 1
        Else
            Return pEndDate.Subtract(pStartDate).TotalDays
        End If
    End Function
    Public Function NextDateFromDate(ByVal pFromDate As Date) As Date
        If mDurationType = eDurationType.WorkTime Then
            Return mProject.ProjSpan.NextWorkDateFromDate(mTaskCalendarZid, pFromDate)
        Else
            ' Elapsed tasks take the next calendar day as looked up in the project span and return
            ' that day's DayDate.
            Return mProject.ProjSpan.Day(pFromDate.AddDays(1)).DayDate
        End If
    End Function
    Public Function NextDayFromDate(ByVal pFromDate As Date) As cCalendarDay
        If mDurationType = eDurationType.WorkTime Then
            Return mProject.ProjSpan.NextWorkDayFromDate(mTaskCalendarZid, pFromDate)
        Else
            Return mProject.ProjSpan.Day(pFromDate.AddDays(1))
        End If
    End Function
    Public Function PrevDateFromDate(ByVal pFromDate As Date) As Date
        If mDurationType = eDurationType.WorkTime Then
            Return mProject.ProjSpan.PrevWorkDateFromDate(mTaskCalendarZid, pFromDate)
        Else
            ' Elapsed tasks step back one calendar day directly, without looking the date up in
            ' the project span, unlike NextDateFromDate.
            Return pFromDate.AddDays(-1).Date
        End If
    End Function
    Public Function PrevDayFromDate(ByVal pFromDate As Date) As cCalendarDay
        If mDurationType = eDurationType.WorkTime Then
            Return mProject.ProjSpan.PrevWorkDayFromDate(mTaskCalendarZid, pFromDate)
        Else
            ' Elapsed tasks return the span's day object for the previous calendar date.
            Return mProject.ProjSpan.Day(pFromDate.AddDays(-1))
        End If
    End Function
    Public Property TaskRelationships() As colRelationships
        Get
            Return mTaskRelationships
        End Get
        Set(ByVal value As colRelationships)
            mTaskRelationships = value
        End Set
    End Property
    ''' <summary>
    ''' Override of the simple property for durationdays data field
    ''' </summary>
    Public Property DurationDays() As Double
        Get
            ' mDuration is in minutes and is divided by the work-day or full-day minute constant
            ' depending on the duration type; a duration of three times the constant gives 3.0,
            ' and the quotient is narrowed to Single before it comes back as Double.
            If mDurationType = eDurationType.WorkTime Then
                Return CSng(mDuration / conWorkMinutesPerDay)
            Else
                Return CSng(mDuration / conMinutesPerDay)
            End If
        End Get
        Set(ByVal value As Double)
            mDurationDays = value
        End Set
    End Property
    ''' <summary>
    ''' Counts from StartDisplayed, which fills in the display start day from mStartDay if needed;
    ''' WorkTime steps pDays work days through the task calendar, and other types add calendar days
    ''' and keep the time of day.
    ''' </summary>
    Public Function WorkOrSpanDateFromStart(ByVal pDays As Integer) As Date
        If mDurationType = eDurationType.WorkTime Then
            Return mProject.ProjSpan.WorkDaysFromDate(mProject, mTaskCalendarZid, StartDisplayed, pDays)
        Else
            Return StartDisplayed.AddDays(pDays)
        End If
    End Function
    Public Function WorkOrSpanDayFromStart(ByVal pDays As Integer) As cCalendarDay
        Dim wDayDate As Date
        wDayDate = WorkOrSpanDateFromStart(pDays)
        If IsDate(wDayDate) Then
            ' The computed date is turned into the project span's day object.
            Return mProject.ProjSpan.Day(wDayDate)
        End If
        Return Nothing
    End Function
    Public Function WorkOrSpanDateFromFinish(ByVal pDays As Integer) As Date
        If mDurationType = eDurationType.WorkTime Then
            Return mProject.ProjSpan.WorkDaysFromDate(mProject, mTaskCalendarZid, FinishDisplayed, pDays)
        Else
            ' The finish version drops the time of day through .Date before adding days, unlike
            ' the start version.
            Return FinishDisplayed.Date.AddDays(pDays)
        End If
    End Function
    Public Function WorkOrSpanDayFromFinish(ByVal pDays As Integer) As cCalendarDay
        Dim wDayDate As Date
        wDayDate = WorkOrSpanDateFromFinish(pDays)
        If IsDate(wDayDate) Then
            Return mProject.ProjSpan.Day(wDayDate)
        End If
        Return Nothing
    End Function
    Public Property DwgPage() As Int32
        Get
            Return mDwgPage
        End Get
        Set(ByVal value As Int32)
            mDwgPage = value
        End Set
    End Property
    Public Property YLoc() As Int32
        Get
            Return mYLoc
        End Get
        Set(ByVal value As Int32)
            mYLoc = value
        End Set
    End Property
    ''' <summary>
    ''' if Free slack is available this returns 1 or greater
    ''' </summary>
    Public Function FreeSlackDays() As Int64
        ' With successors, the result is the smallest FreeSlackDays among this task's
        ' relationships whose predecessor is this task, and Int64.MaxValue remains if none match.
        Dim wFreeSlackDays As Int64 = Int64.MaxValue
        If mSuccessors.Count > 0 Then
            For Each wRel As cRelationship In mTaskRelationships.RelationsList
                If wRel.Predecessor.ID = mID Then
                    If wRel.FreeSlackDays < wFreeSlackDays Then wFreeSlackDays = wRel.FreeSlackDays
                End If
            Next
            Return wFreeSlackDays
        Else
            'If no successors then get difference between finish and project finish
            Dim wDay As cCalendarDay
            wDay = mProject.ProjectEndDay
            ' Without successors, the slack is the work-day count from Finish to the project end
            ' day minus one; a count of 4 gives 3.
            wFreeSlackDays = mProject.ProjSpan.WorkDaysBetweenDates(mTaskCalendarZid, Finish, wDay.DayDate, 0) - 1
            Return wFreeSlackDays
        End If
    End Function
    Public ReadOnly Property StartDayDisplayed() As cCalendarDay
        Get
            ' The display day is used only once the task has been drawn; before that the
            ' scheduling day is returned.
            If mDrawn Then
                Return mDisplayStartDay
            Else
                Return mStartDay
            End If
        End Get
    End Property
    Public ReadOnly Property FinishDayDisplayed() As cCalendarDay
        Get
            If mDrawn Then
                Return mDisplayFinishDay
            Else
                Return mFinishDay
            End If
        End Get
    End Property
    Public ReadOnly Property StartDisplayed() As Date
        Get
            ' Reading the date lazily copies mStartDay into the display field, so later display
            ' reads are not Nothing.
            If mDisplayStartDay Is Nothing Then mDisplayStartDay = mStartDay
            Return mDisplayStartDay.DayDate
        End Get
    End Property
    Public ReadOnly Property FinishDisplayed() As Date
        Get
            ' The fallback runs display finish day, then finish day, then display start day, so a
            ' task with no finish day shows its finish on its start day.
            If mDisplayFinishDay Is Nothing Then
                If mFinishDay Is Nothing Then
                    mDisplayFinishDay = mDisplayStartDay
                Else
                    mDisplayFinishDay = mFinishDay
                End If
            End If
            Return mDisplayFinishDay.DayDate
        End Get
    End Property
    Public Property Start() As Date
        Get
            ' The actual start wins once it holds a non-default date; otherwise the scheduled
            ' start is returned.
            If mActualStart = Nothing Then
                Return mScheduledStart
            Else
                Return mActualStart
            End If
        End Get
        Set(ByVal pValue As Date)
            Dim wSaveStartDay As cCalendarDay

            wSaveStartDay = mStartDay
            ' A default Date clears the start day reference.
            If pValue = Nothing Then
                mStartDay = Nothing
            Else
                With mProject.ProjSpan
                    mStartDay = .Day(pValue)
                    ' When the date is missing from the span, only a date before SpanStart makes
                    ' the span insert the whole-day gap at its front before the lookup is retried;
                    ' later dates are not inserted here.
                    If mStartDay Is Nothing Then  ' Trap for occurances when there are span errors (invalid new start date etc)
                        If pValue < .SpanStart Then .InsertDays(mProject, (.SpanStart - pValue).Days)
                        mStartDay = .Day(pValue)
                    End If
                End With
            End If

            ' The display start always follows the new start day.
            mDisplayStartDay = mStartDay

            ' The value goes to whichever start is in use, so setting Start on a task that has an
            ' actual start moves the actual start.
            If mActualStart = Nothing Then 'if SetPrimaryTaskDates being used
                mScheduledStart = pValue
            Else
                mActualStart = pValue
            End If

            ' The band gets both the new and the previous start day so it can adjust its own span.
            If mBand IsNot Nothing Then
                'check if need to expand the band 
                mBand.CheckSpanStart(mStartDay, wSaveStartDay)
            End If
            ' Only today's date, without time, is recorded as the modification stamp.
            mModified = Now.Date
        End Set
    End Property

    Public Property ScheduledStart() As Date
        Get
            Return mScheduledStart
        End Get
        Set(ByVal pValue As Date)
            Dim wSaveStartDay As cCalendarDay
            wSaveStartDay = mStartDay
            ' The scheduled date is always stored, but mStartDay follows the actual start when one
            ' exists; unlike Start, this does not update mDisplayStartDay or set mTaskSpanChange.
            mScheduledStart = pValue
            If mActualStart = Nothing Then
                mStartDay = mProject.ProjSpan.Day(mScheduledStart)
            Else
                mStartDay = mProject.ProjSpan.Day(mActualStart)
            End If
            If mBand IsNot Nothing Then
                'check if need to expand the band
                mBand.CheckSpanStart(mStartDay, wSaveStartDay)
            End If
            mModified = Now.Date
        End Set
    End Property

    Public Property Finish() As Date
        Get
            ' The actual finish wins once it holds a non-default date; otherwise the scheduled
            ' finish is returned.
            If mActualFinish = Nothing Then
                Return mScheduledFinish
            Else
                Return mActualFinish
            End If
        End Get
        Set(ByVal pValue As Date)
            Dim wSaveEndDay As cCalendarDay = mFinishDay

            'may need to insert days to project span due to moving finish out
            mTaskSpanChange = True
            ' Writes to whichever finish is in use and raises any earlier time of day to the fixed
            ' time of day of New Date(863990000000), so finishes share one time of day.
            If mActualFinish = Nothing Then
                mScheduledFinish = pValue
                'trap when scheduled finish driven due to duration
                If mScheduledFinish > Nothing Then
                    ' Check for end of work day
                    If mScheduledFinish.TimeOfDay < New Date(863990000000).TimeOfDay Then mScheduledFinish = mScheduledFinish.Date.Add(New Date(863990000000).TimeOfDay)
                End If
            Else
                mActualFinish = pValue
                ' Check for end of work day
                If mActualFinish.TimeOfDay < New Date(863990000000).TimeOfDay Then mActualFinish = mActualFinish.Date.Add(New Date(863990000000).TimeOfDay)
            End If
            ' The day lookup uses the unadjusted value; only the time of day differs, so it
            ' resolves to the same calendar day.
            If pValue = Nothing Then
                mFinishDay = Nothing
            Else

                mFinishDay = mProject.ProjSpan.Day(pValue)
            End If
            ' Unlike the Start setter, finish dates outside the span get no day insertion here,
            ' and the display finish day simply follows mFinishDay.
            mDisplayFinishDay = mFinishDay

            If mBand IsNot Nothing Then
                'check of need to expand the band
                mBand.CheckSpanEnd(mFinishDay, wSaveEndDay)
            End If
            mModified = Now.Date
        End Set
    End Property

    Public Property ScheduledFinish() As Date
        Get
            Return mScheduledFinish
        End Get
        Set(ByVal pValue As Date)
            Dim wSaveEndDay As cCalendarDay = mFinishDay

            ' The time of day is raised only for non-default dates; mFinishDay moves only when
            ' there is no actual finish, and the display finish day is left as it was.
            mScheduledFinish = pValue


            If mScheduledFinish > Nothing Then
                If mScheduledFinish.TimeOfDay < New Date(863990000000).TimeOfDay Then mScheduledFinish = mScheduledFinish.Date.Add(New Date(863990000000).TimeOfDay)
            End If


            'may need to insert days to project span due to moving finish out
            mTaskSpanChange = True
            If mActualFinish = Nothing Then mFinishDay = mProject.ProjSpan.Day(mScheduledFinish)
            If mBand IsNot Nothing Then
                'check of need to expand the band
                mBand.CheckSpanEnd(mFinishDay, wSaveEndDay)
            End If
            mModified = Now.Date
        End Set
    End Property

    Public Property ActualStart() As Date
        Get
            Return mActualStart
        End Get
        Set(ByVal pValue As Date)
            Dim wSaveStartDay As cCalendarDay

            wSaveStartDay = mStartDay
            ' Clearing the actual start with a default Date moves the start day back to the
            ' scheduled start; mDisplayStartDay is not updated.
            mActualStart = pValue
            mTaskSpanChange = True
            If pValue = Nothing Then
                mStartDay = mProject.ProjSpan.Day(mScheduledStart)
            Else
                mStartDay = mProject.ProjSpan.Day(mActualStart)
            End If
            If mBand IsNot Nothing Then
                'check if need to expand the band
                mBand.CheckSpanStart(mStartDay, wSaveStartDay)
            End If
            mModified = Now.Date
        End Set
    End Property

    Public Property ActualFinish() As Date
        Get
            Return mActualFinish
        End Get
        Set(ByVal pValue As Date)
            Dim wSaveEndDay As cCalendarDay = mFinishDay
            ' A non-default finish earlier than the actual start is clamped to the actual start
            ' with the fixed time of day; a start on day 10 and a value on day 8 give day 10. A
            ' default Date clears the actual finish.
            If pValue < mActualStart Then
                If pValue > Nothing Then
                    mActualFinish = mActualStart
                    If mActualFinish.TimeOfDay < New Date(863990000000).TimeOfDay Then mActualFinish = mActualFinish.Date.Add(New Date(863990000000).TimeOfDay)
                Else
                    mActualFinish = pValue
                End If
            Else
                mActualFinish = pValue
                If pValue > Nothing Then
                    If mActualFinish.TimeOfDay < New Date(863990000000).TimeOfDay Then mActualFinish = mActualFinish.Date.Add(New Date(863990000000).TimeOfDay)
                End If
            End If

            mTaskSpanChange = True
            ' Clearing the actual finish moves the finish day back to the scheduled finish.
            If mActualFinish = Nothing Then
                mFinishDay = mProject.ProjSpan.Day(mScheduledFinish)
            Else
                mFinishDay = mProject.ProjSpan.Day(mActualFinish)
            End If
            If mBand IsNot Nothing Then
                'check of need to expand the band
                mBand.CheckSpanEnd(mFinishDay, wSaveEndDay)
            End If
            mModified = Now.Date
        End Set
    End Property

    Public Property ReportedStart() As Date
        Get
            Return mReportedStart
        End Get
        Set(ByVal value As Date)
            mReportedStart = value
        End Set
    End Property

    Public Property ReportedFinish() As Date
        Get
            Return mReportedFinish
        End Get
        Set(ByVal value As Date)
            mReportedFinish = value
        End Set
    End Property
    Public Property Frozen() As Boolean
        Get
            Return mFrozen
        End Get
        Set(ByVal value As Boolean)
            mFrozen = value
        End Set
    End Property
    Public Property UserRestricted() As Boolean
        Get
            Return mUserRestricted
        End Get
        Set(ByVal value As Boolean)
            mUserRestricted = value
        End Set
    End Property
    Public Property StartDay() As cCalendarDay
        Get
            ' The lazy fill uses only the actual start, with no scheduled fallback, and the band
            ' is told there was no previous day.
            If mStartDay Is Nothing Then
                If mActualStart <> Nothing Then
                    mStartDay = mProject.ProjSpan.Day(mActualStart)
                    If mBand IsNot Nothing Then
                        'check if need to expand the band 
                        mBand.CheckSpanStart(mStartDay, Nothing)
                    End If
                End If
            End If

            Return mStartDay
        End Get
        Set(ByVal pValue As cCalendarDay)
            Dim wSaveStartDay As cCalendarDay
            ' A Nothing day is refused with a debug message, and no state changes.
            If pValue Is Nothing Then
                Debug.Print("cTask:StartDay - Error Start Day is nothing")
                Exit Property
            End If
            wSaveStartDay = mStartDay
            ' The day is looked up again in the project span by its date, so the task holds the
            ' span's own day instance, and the start field gets that day's DayDate with no time of
            ' day.
            mStartDay = mProject.ProjSpan.Item(pValue.DayDate)
            mDisplayStartDay = mStartDay
            mTaskSpanChange = True
            If mActualStart = Nothing Then
                mScheduledStart = mStartDay.DayDate
            Else
                mActualStart = mStartDay.DayDate
            End If

            If mBand IsNot Nothing Then
                mBand.CheckSpanStart(mStartDay, wSaveStartDay)
            End If
            mModified = Now.Date
        End Set 'StartDay
    End Property
    Public ReadOnly Property StartDayTaskCal() As cCalendarDay
        Get
            If mStartDay Is Nothing Then Return Nothing
            ' Returns the project span's day for the start date, looked up again by date, or
            ' Nothing when no start day is set.
            Return mProject.ProjSpan.Day(mStartDay.DayDate)
        End Get
    End Property
End Class
