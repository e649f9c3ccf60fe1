Option Strict Off
Option Explicit On

Partial Public Class cTask

    ''' <summary>
    ''' Walks calendar days forward from pStart, adding the task calendar's working minutes, until
    ''' the required minutes are covered. The fraction of the last day used then becomes a time of
    ''' day on that date. A pDurationMinutes of -1 means DurationComplete, so -1 cannot be passed as
    ''' a real duration. A default pStart means Start.
    ''' </summary>
    Public ReadOnly Property EndDateFromStartAndDuration(Optional ByVal pStart As Date = #12:00:00 AM#, Optional ByVal pDurationMinutes As Long = -1) As Date
        Get
            Dim msProjSpan As cProjectSpan
            Dim msDay As cCalendarDay
            Dim msCalendarZid As Integer
            Dim msCalDay As cCalendarDay
            Dim msFractionDay As Double
            Dim msEndDate As Date
            Dim msTimeRemaining As Long
            Dim msTimeRequired As Long

            If pDurationMinutes = -1 Then pDurationMinutes = DurationComplete
            If pStart = Nothing Then pStart = Start
            msProjSpan = mProject.ProjSpan
            msCalendarZid = mTaskCalendarZid

            '10/7/2017 If the Project Has Work Snap off to 24 and snap off in the chart then the normal method to calculate the end date does not work so
            'only add the minutes to the day and only add on the days where the duration is greater than the days.  for example 24 imnutes is same day 28 hours
            'will not start on same day.   See 130036
            '3/25/2019 in the case where the time is over 24 hours but less than 48 hours the system was returning the start day rather then moving on to the next day.
            If (mDurationType = DalreliaGeneral.eDurationType.SpanTime And mProject.PropertiesChart.ChartSnapsWorkdays = False) Then
                ' Span time without snapping counts the first day as a whole day, so only minutes
                ' beyond one day move the date. A duration of one hour returns pStart unchanged.
                If pDurationMinutes <= conMinutesPerDay Then
                    EndDateFromStartAndDuration = pStart
                Else
                    'End Date = Start Date MOnday + 1440 or 48 hours is Tuesday
                    EndDateFromStartAndDuration = pStart.AddMinutes(pDurationMinutes - conMinutesPerDay)
                End If
                Exit Property
            End If

            msTimeRequired = pDurationMinutes

            ' The lookup below only finds days inside the span, so the span is grown first. The
            ' chart is redrawn only when AddWorkDays reports that it added days.
            If pStart > msProjSpan.SpanEnd Then
                If msProjSpan.AddWorkDays(mProject, msCalendarZid, Math.Max(30, CInt(DateDiff(DateInterval.Day, msProjSpan.SpanEnd, pStart)))) Then
                    mProject.ProjChart.pbxCalendarRefresh()
                    mProject.ProjChart.pbxChartRefresh()
                End If
            End If
            ' At least 30 days are inserted before the span start. For example, a start 5 days
            ' early inserts 30 days and a start 45 days early inserts 45.
            If pStart < msProjSpan.SpanStart Then
                Dim startOfArray As Date = msProjSpan.SpanStart
                Dim interval As TimeSpan = startOfArray.Subtract(pStart)
                Dim days As Integer = interval.Days
                If days < 30 Then
                    days = 30
                End If

                'SS Library 3.3.53.57 Add more days to the array if required.
                msProjSpan.InsertWorkDays(mProject, msCalendarZid, days)
            End If
            'The first day is the start day.  It is usually a speciala condition, only some
            'of the time will be worked.  To start, we calculate the end datebased on fractional days
            'remaining between start and first day working complete.
            'If msProjSpan.Day(pStart) does not return a project day, the following code does not work
            msDay = msProjSpan.Day(pStart)
            If msDay IsNot Nothing Then msEndDate = msDay.DayDate
            ' msTimeRemaining starts at zero and counts working minutes accumulated, the start day
            ' included in full. Non-working days add nothing, so the loop can only stop on a
            ' working day.
            Do While msTimeRemaining < msTimeRequired

                If msDay Is Nothing Then
                    Debug.Print("cProjectTask:DurationEndDate - Cannot find Project Day " & pStart)
                    Exit Do 'Should this exception exit, if it happens?
                End If
                msEndDate = msDay.DayDate
                If msDay.Workday(msCalendarZid) Then
                    msTimeRemaining += msDay.MinutesWorking(msCalendarZid)
                End If

                ' Exits before advancing so that msDay stays on the day where the requirement was
                ' met.
                If msTimeRemaining >= msTimeRequired Then Exit Do
                msDay = msProjSpan.NextDayFromDay(msDay)
                ' The walk ran past the span end. The span is extended by 30 days and the next day
                ' is looked up again from msEndDate, because msDay is now Nothing.
                If msDay Is Nothing Then
                    'SS Library 3.3.53.57 Add more days to the array if required.
                    msProjSpan.AddWorkDays(mProject, msCalendarZid, 30)
                    mProject.ProjChart.pbxCalendarRefresh()
                    mProject.ProjChart.pbxChartRefresh()
                    msDay = msProjSpan.NextDayFromDate(msEndDate)
                End If
            Loop
            msCalDay = msDay

            'Calculate required addition to have the Maximum Time have been worked
            msTimeRemaining = (msCalDay.MinutesWorking(msCalendarZid) - (msTimeRemaining - msTimeRequired))
            If msTimeRemaining = 0 Then
                ' ToOADate of a time-only value is its fraction of a day. A zero remainder
                ' therefore lands at 23:59:59 of the end date instead of at its midnight.
                msFractionDay = #11:59:59 PM#.ToOADate
            Else
                msFractionDay = msTimeRemaining / msCalDay.MinutesWorking(msCalendarZid)
            End If

            ' A fraction of exactly 1 would roll over to the next midnight. 0.99999 days is
            ' 86399.136 seconds, which keeps the end on the same date.
            If msFractionDay = 1 Then
                EndDateFromStartAndDuration = msEndDate.AddDays(0.99999)
            Else
                EndDateFromStartAndDuration = msEndDate.AddDays(msFractionDay)
            End If

            msProjSpan = Nothing
        End Get
    End Property

    ''' <summary>
    ''' A recorded actual finish always takes precedence over the calculated end. "&gt; Nothing" is
    ''' true for any date after the default Date value.
    ''' </summary>
    Public ReadOnly Property DurationEndDate(Optional ByVal pStart As Date = #12:00:00 AM#, Optional ByVal pDurationMinutes As Long = -1) As Date
        Get
            If ActualFinish > Nothing Then
                Return ActualFinish
            End If

            Return EndDateFromStartAndDuration(pStart, pDurationMinutes)
        End Get
    End Property

    ''' <summary>
    ''' Holds the value stored by the last SetProgressEndDay call, or Nothing before the first call.
    ''' </summary>
    Public ReadOnly Property ProgressEndDay() As cCalendarDay
        'For incomplete tasks set by Set Progress EndDay()
        Get
            Return mProgressEndDay
        End Get
    End Property

    ''' <summary>
    ''' Works like EndDateFromStartAndDuration but returns a calendar day rather than a time, stores
    ''' it in mProgressEndDay, and uses pProject instead of mProject. An actual finish
    ''' short-circuits the calculation.
    ''' </summary>
    Public Function SetProgressEndDay(ByVal pProject As cDalreliaProject, Optional ByVal pDurationMinutes As Long = -1) As cCalendarDay
        Dim msProjSpan As cProjectSpan
        Dim msDay As cCalendarDay
        Dim msCalendarZid As Integer
        Dim msFractionDay As Double
        Dim msEndDate As Date
        Dim msTimeRemaining As Long
        Dim msTimeRequired As Long
        Dim msStart As Date

        'SS Library 3.0.18.24 New code to calculate the end date based on actual duration percentage complete.
        'Calculate the end date and determine Actual day based on last recorded progress
        ' If you have a progress day recorded and no task complete, calculate the lineends not
        '   on task actual finsh date, if it exists, but rater on the progress day date. 11/16/11

        msProjSpan = pProject.ProjSpan

        'Use the defined finish date, if present
        If ActualFinish > Nothing Then
            mProgressEndDay = msProjSpan.Day(ActualFinish)
            Return mProgressEndDay
        End If

        'Calculate max according
        msCalendarZid = mTaskCalendarZid

        ' Cleared first, so Nothing is returned when no working day is reached. That includes a
        ' duration of zero and a Start outside the span, which is not extended beforehand here.
        mProgressEndDay = Nothing
        If pDurationMinutes = -1 Then pDurationMinutes = DurationComplete

        msStart = Start

        'Work days are based
        If mDurationType = DalreliaGeneral.eDurationType.SpanTime Then

            'End Date = Start Date + Work Time
            If pDurationMinutes <= conMinutesPerDay Then
                msEndDate = msStart
            Else
                'End Date = Start Date MOnday + 1440 or 48 hours is Tuesday
                msEndDate = msStart.AddMinutes(pDurationMinutes - conMinutesPerDay)
            End If

            mProgressEndDay = msProjSpan.Day(msEndDate)
            Return mProgressEndDay

        Else

            msTimeRequired = pDurationMinutes

            'The first day is the start day.  It is usually a speciala condition, only some
            'of the time will be worked.  To start, we calculate the end datebased on fractional days
            'remaining between start and first day working complete.
            msDay = msProjSpan.Day(msStart)
            Do While msTimeRemaining < msTimeRequired

                If msDay Is Nothing Then
                    Debug.Print("cProjectTask:DurationEndDate - Cannot find Project Day " & msStart)
                    Exit Do 'Should this exception exit, if it happens?
                End If

                If msDay.Workday(msCalendarZid) Then
                    msTimeRemaining += msDay.MinutesWorking(msCalendarZid)
                    ' Only working days are recorded, so this holds the last working day reached.
                    mProgressEndDay = msDay
                End If

                If msTimeRemaining >= msTimeRequired Then Exit Do
                msEndDate = msDay.DayDate
                msDay = msProjSpan.NextDayFromDay(msDay)
                If msDay Is Nothing Then
                    'SS Library 3.3.53.57 Add more days to the array if required.
                    msProjSpan.AddWorkDays(pProject, msCalendarZid, 30)
                    msDay = msProjSpan.NextDayFromDate(msEndDate)
                    pProject.ProjChart.pbxCalendarRefresh()
                    pProject.ProjChart.pbxChartRefresh()
                End If
            Loop
            ' The fraction is below one day, so the date looked up stays on mProgressEndDay's own
            ' calendar date. The recalculation cannot move it to another day.
            If mProgressEndDay Is Nothing = False Then
                'Calculate required addition to have the Maximum Time have been worked
                msTimeRemaining = (mProgressEndDay.MinutesWorking(msCalendarZid) - (msTimeRemaining - msTimeRequired))
                If msTimeRemaining = 0 Then
                    msFractionDay = #11:59:59 PM#.ToOADate
                Else
                    msFractionDay = msTimeRemaining / mProgressEndDay.MinutesWorking(msCalendarZid)
                End If

                If msFractionDay = 1 Then
                    mProgressEndDay = msProjSpan.Day(mProgressEndDay.DayDate.AddDays(0.99999))
                Else
                    mProgressEndDay = msProjSpan.Day(mProgressEndDay.DayDate.AddDays(msFractionDay))
                End If
            End If

            msProjSpan = Nothing

            Return mProgressEndDay
        End If

    End Function

    ''' <summary>
    ''' Walks backward from pFinish, adding working minutes, and returns the DayDate (no time of
    ''' day) of the day where the duration is covered. Milestones return pFinish. With a duration of
    ''' zero or less, the loop does not run and the default Date is returned. On error, the handler
    ''' returns whatever date was last assigned.
    ''' </summary>
    Public ReadOnly Property WorkStartDateFromEndDateAndDuration(ByVal pFinish As Date, Optional ByVal pDuration As Long = -1) As Date
        Get
            Dim msProjSpan As cProjectSpan
            Dim msDay As cCalendarDay
            Dim msCalendarZid As Integer
            Dim msDurationRequired As Long
            Dim msDurationWorked As Long
            Dim msLastDate As Date

            On Error GoTo ErrorHandler

            If pDuration = -1 Then pDuration = DurationComplete

            'Mile stone exception
            If mMileStone Then
                WorkStartDateFromEndDateAndDuration = pFinish
                Exit Property
            End If

            msDurationRequired = pDuration
            msProjSpan = mProject.ProjSpan
            msCalendarZid = mTaskCalendarZid

            '4/25/2017 if pFinish is before the Start of the Project Chart Span then the date is not in the array
            'so the code returns "Nothing".  This should only happen if this is a new task because all old task
            'should be in the array.  Add more days before the start of the array
            If pFinish < msProjSpan.SpanStart Then
                ' Inserts exactly the gap in days, with no 30-day minimum as in
                ' EndDateFromStartAndDuration.
                msProjSpan.InsertWorkDays(mProject, msCalendarZid, CInt(DateDiff(DateInterval.Day, pFinish, msProjSpan.SpanStart)))
            End If

            'The first day is the start day.  It is usually a speciala condition, only some
            'of the time will be worked.  To start, we calculate the end datebased on fractional days
            'remaining between start and first day working complete.
            msDay = msProjSpan.Day(pFinish)
            Do While msDurationWorked < msDurationRequired
                If msDay Is Nothing Then
                    Debug.Print("cProjectTask:DurationStartDate - Cannot find Project Day " & pFinish)
                    Exit Do
                End If

                WorkStartDateFromEndDateAndDuration = msDay.DayDate
                If msDay.Workday(msCalendarZid) Then
                    msDurationWorked += msDay.MinutesWorking(msCalendarZid)
                End If

                If msDurationWorked >= msDurationRequired Then Exit Do
                msLastDate = msDay.DayDate
                msDay = msProjSpan.PrevDayFromDay(msDay)
                If msDay Is Nothing Then
                    'SS Library 3.3.53.57 Add more days to the array if required.
                    msProjSpan.InsertWorkDays(mProject, msCalendarZid, 30)
                    msDay = msProjSpan.PrevDayFromDay(msProjSpan.Day(msLastDate))
                End If
            Loop
            msProjSpan = Nothing

            ' Prevents falling through into the error handler.
            Exit Property
ErrorHandler:
            Debug.Print("cProjectTask:DurationStartDate - " & Err().Description)
            Err.Clear()
        End Get
    End Property

    ''' <summary>
    ''' Pure clock arithmetic with no calendar. pFinish is shifted back by pDuration minutes. For
    ''' example, Friday 12:00 with 120 minutes gives Friday 10:00.
    ''' </summary>
    Public ReadOnly Property SpanStartDateFromEndDateAndDuration(ByVal pFinish As Date, Optional ByVal pDuration As Long = -1) As Date
        Get
            Dim msProjSpan As cProjectSpan
            Dim msDurationRequired As Long

            On Error GoTo ErrorHandler

            If pDuration = -1 Then pDuration = DurationComplete  'This is the minutes that the task has been completely worked

            msDurationRequired = pDuration

            'Milestone exception
            If mMileStone Then
                SpanStartDateFromEndDateAndDuration = pFinish
                Exit Property
            End If

            msProjSpan = mProject.ProjSpan

            '4/25/2017 if pFinish is before the Start of the Project Chart Span then the date is not in the array
            'so the code returns "Nothing".
            'so the "mFinishDay.DayDate" below is not valid producing an error.
            'This should only happen if this is a new task because all old task
            'should be in the array.  Add more days before the start of the array
            If pFinish < msProjSpan.SpanStart Then
                msProjSpan.InsertWorkDays(mProject, mTaskCalendarZid, CInt(DateDiff(DateInterval.Day, pFinish, msProjSpan.SpanStart)))
            End If

            msDurationRequired *= -1

            SpanStartDateFromEndDateAndDuration = pFinish.AddMinutes(msDurationRequired)

            Exit Property
ErrorHandler:
            Debug.Print("cProjectTask:DurationStartDate - " & Err().Description)
            Err.Clear()
        End Get
    End Property

    ''' <summary>
    ''' Expects pDuration as zero or a negative count of working minutes. A positive value skips the
    ''' loop and returns pStart unchanged. Walks backward from pStart, subtracting working minutes,
    ''' and stops once the total falls below pDuration. With 480-minute days and -960, it returns
    ''' the third working day back. With 0, it returns the nearest working day at or before pStart.
    ''' Stops at the span edge with the last day reached.
    ''' </summary>
    Public ReadOnly Property DurationEarlierStartDate(ByVal pStart As Date, Optional ByVal pDuration As Long = 0) As Date
        Get
            Dim msDurationRequired As Long
            Dim msDurationWorked As Long
            Dim msDay As cCalendarDay
            Dim msDurationLast As Date
            Dim msCalendarZid As Integer

            On Error GoTo ErrorHandler

            msDurationLast = pStart
            msDurationRequired = pDuration

            msDay = mProject.ProjSpan.Item(pStart)

            'SS 3.0.73.x Copied from below directly, not sure what msCalendarZid points to.

            msCalendarZid = mTaskCalendarZid

            ' Do Until tests first, so a positive pDuration never enters the loop.
            Do Until msDurationWorked < msDurationRequired
                If msDay Is Nothing Then
                    DurationEarlierStartDate = msDurationLast
                    Exit Property
                End If

                msDurationLast = msDay.DayDate 'Now this is available
                If msDay.Workday(msCalendarZid) Then
                    msDurationWorked -= msDay.MinutesWorking(msCalendarZid)
                End If

                msDay = mProject.ProjSpan.PrevDayFromDay(msDay)
            Loop
            DurationEarlierStartDate = msDurationLast

            Exit Property
ErrorHandler:
            Debug.Print("cProjectTask:DurationEarlierStartDate - " & Err().Description)
            Err.Clear()
            DurationEarlierStartDate = msDurationLast
        End Get
    End Property

    ''' <summary>
    ''' Same walk as DurationEarlierStartDate, backward from pFinish.
    ''' </summary>
    Public ReadOnly Property DurationEarlierEndDate(ByVal pFinish As Date, Optional ByVal pDuration As Long = 0) As Date
        Get
            Dim msDurationRequired As Long
            Dim msDurationWorked As Long
            Dim msDay As cCalendarDay
            Dim msDurationLast As Date
            Dim msCalendarZid As Integer

            On Error GoTo ErrorHandler

            msDurationLast = pFinish
            msDurationRequired = pDuration

            msDay = mProject.ProjSpan.Item(pFinish)
            msCalendarZid = mTaskCalendarZid
            Do Until msDurationWorked < msDurationRequired
                If msDay Is Nothing Then
                    DurationEarlierEndDate = msDurationLast
                    Exit Property
                End If

                msDurationLast = msDay.DayDate
                If msDay.Workday(msCalendarZid) Then
                    msDurationWorked -= msDay.MinutesWorking(msCalendarZid)
                End If

                msDay = mProject.ProjSpan.PrevDayFromDay(msDay)
            Loop
            DurationEarlierEndDate = msDurationLast

            Exit Property
ErrorHandler:
            Debug.Print("cProjectTask:DurationEarlierEndDate - " & Err().Description)
            Err.Clear()
            DurationEarlierEndDate = msDurationLast
        End Get
    End Property

    ''' <summary>
    ''' Same rules as DurationEarlierStartDate, but walks forward from pStart. A pDuration of 0
    ''' returns the nearest working day at or after pStart.
    ''' </summary>
    Public ReadOnly Property DurationLaterStartDate(ByVal pStart As Date, Optional ByVal pDuration As Long = 0) As Date
        Get
            Dim msDurationRequired As Long
            Dim msDurationWorked As Long
            Dim msDay As cCalendarDay
            Dim msDurationLast As Date
            Dim msCalendarZid As Integer

            On Error GoTo ErrorHandler

            msDurationLast = pStart
            msDurationRequired = pDuration

            msDay = mProject.ProjSpan.Item(pStart)

            msCalendarZid = mTaskCalendarZid
            Do Until msDurationWorked < msDurationRequired
                If msDay Is Nothing Then
                    DurationLaterStartDate = msDurationLast
                    Exit Property
                End If

                msDurationLast = msDay.DayDate
                If msDay.Workday(msCalendarZid) Then
                    msDurationWorked -= msDay.MinutesWorking(msCalendarZid)
                End If

                msDay = mProject.ProjSpan.NextDayFromDay(msDay)
            Loop
            DurationLaterStartDate = msDurationLast

            Exit Property
ErrorHandler:
            Debug.Print("cProjectTask:DurationLaterStartDate - " & Err().Description)
            Err.Clear()
            DurationLaterStartDate = msDurationLast
        End Get
    End Property

    ''' <summary>
    ''' Same walk as DurationLaterStartDate, forward from pFinish.
    ''' </summary>
    Public ReadOnly Property DurationLaterEndDate(ByVal pFinish As Date, Optional ByVal pDuration As Long = 0) As Date
        Get
            Dim msDurationRequired As Long
            Dim msDurationWorked As Long
            Dim msDay As cCalendarDay
            Dim msDurationLast As Date
            Dim msCalendarZid As Integer

            On Error GoTo ErrorHandler
            msDurationLast = pFinish
            msDurationRequired = pDuration

            msDay = mProject.ProjSpan.Item(pFinish)

            msCalendarZid = mTaskCalendarZid
            Do Until msDurationWorked < msDurationRequired
                If msDay Is Nothing Then
                    DurationLaterEndDate = msDurationLast
                    Exit Property
                End If

                msDurationLast = msDay.DayDate
                If msDay.Workday(msCalendarZid) Then
                    msDurationWorked -= msDay.MinutesWorking(msCalendarZid)
                End If

                msDay = mProject.ProjSpan.NextDayFromDay(msDay)
            Loop
            DurationLaterEndDate = msDurationLast

            Exit Property
ErrorHandler:
            Debug.Print("cProjectTask:DurationLaterEndDate - " & Err().Description)
            Err.Clear()
            DurationLaterEndDate = msDurationLast
        End Get
    End Property

    Public ReadOnly Property DurationHours() As Single
        Get
            Return mDuration / conMinutesPerHour
        End Get
    End Property

    Public ReadOnly Property DurationMinutes() As Long
        Get
            Return (mDuration)
        End Get
    End Property

    ''' <summary>
    ''' Actual dates replace scheduled ones, each end on its own, so an actual start can pair with a
    ''' scheduled finish. One day is added so that a task starting and ending on the same day counts
    ''' as one day. Monday 08:00 to Wednesday 08:00 gives three days of seconds.
    ''' </summary>
    Public ReadOnly Property SpanDurationSeconds() As Double
        Get
            Dim endDateTime As Date
            Dim startDateTime As Date

            ' "= Nothing" on a Date means the default value, that is, no actual start recorded.
            If mActualStart = Nothing Then
                startDateTime = mScheduledStart
            Else
                startDateTime = mActualStart
            End If

            If mActualFinish = Nothing Then
                endDateTime = mScheduledFinish
            Else
                endDateTime = mActualFinish
            End If

            Dim timeSpan = endDateTime.Subtract(startDateTime)
            SpanDurationSeconds = timeSpan.TotalSeconds + conSecondsPerDay
        End Get
    End Property

    Public ReadOnly Property SpanDurationScheduledSeconds() As Double
        Get
            SpanDurationScheduledSeconds = mScheduledFinish.Subtract(mScheduledStart).TotalSeconds + conSecondsPerDay
        End Get
    End Property

    ''' <summary>
    ''' Without an actual finish, this is completed minutes times 60 with no added day. For example,
    ''' 90 minutes gives 5400.
    ''' </summary>
    Public ReadOnly Property SpanDurationActualSeconds() As Double
        Get
            If mActualFinish = Nothing Then
                SpanDurationActualSeconds = mDurationComplete * 60.0
            Else
                SpanDurationActualSeconds = mActualFinish.Subtract(mActualStart).TotalSeconds + conSecondsPerDay
            End If
        End Get
    End Property
    'BEGIN NEW FUNCTION 7/20/11
    'BEGIN NEW TO TAKE CARE OF DURATION HERE SHORT AND LONG FOR VARIOUS DURATION FORMS IN HERE
    Public ReadOnly Property SpanDurationMinutes() As Double
        'WHEN THE OPTION OF A MINUTE DURATION IS REQUIRED THE CALCULATION IS Total Minutes PLUS A DAY OF MINUTES. NEED TO PUT THIS IN ALL THE PROPER PROPERTIES
        Get
            Dim endDateTime As Date
            Dim startDateTime As Date

            If mActualStart = Nothing Then
                startDateTime = mScheduledStart
            Else
                startDateTime = mActualStart
            End If

            If mActualFinish = Nothing Then
                endDateTime = mScheduledFinish
            Else
                endDateTime = mActualFinish
            End If

            Dim timeSpan = endDateTime.Subtract(startDateTime)

            'NOTE 12/16/2011 - it appears that the conMinutesPerDay is needed to be addeed to represent the total days,
            '   think of a single task, starting and ending on the same day, it would yield 0 days if Conminutesperday is
            '   not added.
            SpanDurationMinutes = timeSpan.TotalMinutes + conMinutesPerDay
        End Get
    End Property

    Public ReadOnly Property SpanDurationScheduledMinutes() As Double
        Get
            SpanDurationScheduledMinutes = mScheduledFinish.Subtract(mScheduledStart).TotalMinutes + conMinutesPerDay
        End Get
    End Property

    Public ReadOnly Property SpanDurationActualMinutes() As Double
        Get
            ' Without an actual finish, this is completed minutes with no added day.
            If mActualFinish = Nothing Then
                SpanDurationActualMinutes = mDurationComplete
            Else
                SpanDurationActualMinutes = mActualFinish.Subtract(mActualStart).TotalMinutes + conMinutesPerDay
            End If
        End Get
    End Property
    'END NEW FUNCTION 3/7/11

    Public ReadOnly Property SpanDurationHours() As Double
        Get
            Dim endDateTime As Date
            Dim startDateTime As Date

            If mActualStart = Nothing Then
                startDateTime = mScheduledStart
            Else
                startDateTime = mActualStart
            End If

            If mActualFinish = Nothing Then
                endDateTime = mScheduledFinish
            Else
                endDateTime = mActualFinish
            End If

            Dim timeSpan = endDateTime.Subtract(startDateTime)
            '12/16/2011 - it appears that the cHoursPerDay is needed to be addeed to represent the total days,
            '   think of a single task, starting and ending on the same day, it would yield 0 days if cHoursPerDay is
            '   not added.
            SpanDurationHours = timeSpan.TotalHours + conHoursPerDay
        End Get
    End Property

    Public ReadOnly Property SpanDurationScheduledHours() As Double
        Get
            SpanDurationScheduledHours = mScheduledFinish.Subtract(mScheduledStart).TotalHours + conHoursPerDay
        End Get
    End Property

    Public ReadOnly Property SpanDurationActualHours() As Double
        Get
            If mActualFinish = Nothing Then
                SpanDurationActualHours = mDurationComplete / conMinutesPerHour
            Else
                SpanDurationActualHours = mActualFinish.Subtract(mActualStart).TotalHours + conHoursPerDay
            End If
        End Get
    End Property

    Public ReadOnly Property SpanDurationDays() As Double
        Get
            Dim endDateTime As Date
            Dim startDateTime As Date

            If mActualStart = Nothing Then
                startDateTime = mScheduledStart
            Else
                startDateTime = mActualStart
            End If

            If mActualFinish = Nothing Then
                endDateTime = mScheduledFinish
            Else
                endDateTime = mActualFinish
            End If

            ' Uses dates only, counting calendar dates inclusively. Monday 23:00 to Tuesday 01:00
            ' gives 2, whereas SpanDurationScheduledDays would give about 1.083 for the same
            ' times.
            Dim timeSpan = endDateTime.Date.Subtract(startDateTime.Date)
            SpanDurationDays = timeSpan.TotalDays + 1
        End Get
    End Property

    Public ReadOnly Property SpanDurationScheduledDays() As Double
        Get
            SpanDurationScheduledDays = mScheduledFinish.Subtract(mScheduledStart).TotalDays + 1
        End Get
    End Property

    Public ReadOnly Property SpanDurationActualDays() As Double
        Get
            If mActualFinish = Nothing Then
                ' Divides by calendar minutes per day, while WorkDurationActualDays divides by
                ' working minutes per day.
                SpanDurationActualDays = mDurationComplete / conMinutesPerDay
            Else
                SpanDurationActualDays = mActualFinish.Subtract(mActualStart).TotalDays + 1
            End If
        End Get
    End Property

    'BEGIN NEW TO TAKE CARE OF DURATION HERE SHORT AND LONG FOR VARIOUS DURATION FORMS IN HERE 7/20/11
    Public ReadOnly Property SpanDurationRemainingSeconds() As Double
        'When doing remaining seconds the same thing as all seconds are to be done at the remaining level
        Get
            ' With an actual finish set, reading this property overwrites mDurationComplete with
            ' the whole span in minutes (including the added day) and reports zero remaining.
            If mActualFinish = Nothing Then
                SpanDurationRemainingSeconds = (SpanDurationMinutes - mDurationComplete) * conSecondsPerMinute
            Else
                'This should not happen that all tasks with actual finsih dates should not have any percent to be completed if this is used
                'If actual finish date is set for the task but there is still time left for completion fix it here
                'But why should a fix not take place
                mDurationComplete = CLng(SpanDurationMinutes)
                SpanDurationRemainingSeconds = 0
            End If
        End Get
    End Property

    Public ReadOnly Property SpanDurationRemainingMinutes() As Double
        Get
            ' Same overwrite of mDurationComplete as SpanDurationRemainingSeconds when an actual
            ' finish is set.
            If mActualFinish = Nothing Then
                SpanDurationRemainingMinutes = SpanDurationMinutes - mDurationComplete
            Else
                'This should not happen that all tasks with actual finsih dates should not have any percent to be completed if this is used
                'If actual finish date is set for the task but there is still time left for completion fix it here
                'But why should a fix not take place
                mDurationComplete = CLng(SpanDurationMinutes)
                SpanDurationRemainingMinutes = 0
            End If
        End Get
    End Property

    Public ReadOnly Property SpanDurationRemainingHours() As Double
        Get
            ' Same overwrite of mDurationComplete as SpanDurationRemainingSeconds when an actual
            ' finish is set.
            If mActualFinish = Nothing Then
                SpanDurationRemainingHours = (SpanDurationMinutes - mDurationComplete) / conMinutesPerHour
            Else
                'This should not happen that all tasks with actual finsih dates should not have any percent to be completed if this is used
                'If actual finish date is set for the task but there is still time left for completion fix it here
                'But why should a fix not take place
                mDurationComplete = CLng(SpanDurationMinutes)
                SpanDurationRemainingHours = 0
            End If
        End Get
    End Property

    Public ReadOnly Property SpanDurationRemainingDays() As Double
        Get
            ' Same overwrite of mDurationComplete as SpanDurationRemainingSeconds. Calendar-day
            ' minutes are used here, not working minutes.
            If mActualFinish = Nothing Then
                SpanDurationRemainingDays = (SpanDurationMinutes - mDurationComplete) / conMinutesPerDay
            Else
                'This should not happen that all tasks with actual finsih dates should not have any percent to be completed if this is used
                'If actual finish date is set for the task but there is still time left for completion fix it here
                'But why should a fix not take place
                mDurationComplete = CLng(SpanDurationMinutes)
                SpanDurationRemainingDays = 0
            End If
        End Get
    End Property
    'END NEW TO TAKE CARE OF DURATION HERE SHORT AND LONG FOR VARIOUS DURATION FORMS IN HERE 3/7/11

    Public ReadOnly Property SpanDurationRemainingWeeks5d() As Double
        Get
            ' Divides the remaining calendar days, so weekends are counted before dividing by the
            ' work-week length.
            SpanDurationRemainingWeeks5d = SpanDurationRemainingDays / conDaysPerWorkWeek
        End Get
    End Property

    Public ReadOnly Property SpanDurationRemainingWeeks7d() As Double
        Get
            SpanDurationRemainingWeeks7d = SpanDurationRemainingDays / conDaysPerWeek
        End Get
    End Property

    Public ReadOnly Property SpanDurationRemainingMonths() As Double
        Get
            ' Months are a fixed 30 days and years a fixed 365.
            SpanDurationRemainingMonths = SpanDurationRemainingDays / 30
        End Get
    End Property

    Public ReadOnly Property SpanDurationRemainingYears() As Double
        Get
            SpanDurationRemainingYears = SpanDurationRemainingDays / 365
        End Get
    End Property
    'END NEW FUNCTION 7/20/11

    Public ReadOnly Property SpanDurationWeeks5d() As Double
        Get
            Dim endDateTime As Date
            Dim startDateTime As Date

            If mActualStart = Nothing Then
                startDateTime = mScheduledStart
            Else
                startDateTime = mActualStart
            End If

            If mActualFinish = Nothing Then
                endDateTime = mScheduledFinish
            Else
                endDateTime = mActualFinish
            End If

            Dim timeSpan = endDateTime.Subtract(startDateTime)
            ' Weeks, months and years add no extra day, unlike seconds through days. Monday 08:00
            ' to the next Monday 08:00 gives exactly 1 in SpanDurationWeeks7d.
            SpanDurationWeeks5d = timeSpan.TotalDays / conDaysPerWorkWeek
        End Get
    End Property

    Public ReadOnly Property SpanDurationScheduledWeeks5d() As Double
        Get
            SpanDurationScheduledWeeks5d = mScheduledFinish.Subtract(mScheduledStart).TotalDays / conDaysPerWorkWeek
        End Get
    End Property

    Public ReadOnly Property SpanDurationActualWeeks5d() As Double
        Get
            If mActualFinish = Nothing Then
                SpanDurationActualWeeks5d = mDurationComplete / conMinutesPerDay / conDaysPerWorkWeek
            Else
                SpanDurationActualWeeks5d = mActualFinish.Subtract(mActualStart).TotalDays / conDaysPerWorkWeek
            End If
        End Get
    End Property

    Public ReadOnly Property SpanDurationWeeks7d() As Double
        Get
            Dim endDateTime As Date
            Dim startDateTime As Date

            If mActualStart = Nothing Then
                startDateTime = mScheduledStart
            Else
                startDateTime = mActualStart
            End If

            If mActualFinish = Nothing Then
                endDateTime = mScheduledFinish
            Else
                endDateTime = mActualFinish
            End If

            Dim timeSpan = endDateTime.Subtract(startDateTime)
            SpanDurationWeeks7d = timeSpan.TotalDays / conDaysPerWeek
        End Get
    End Property

    Public ReadOnly Property SpanDurationScheduledWeeks7d() As Double
        Get
            SpanDurationScheduledWeeks7d = mScheduledFinish.Subtract(mScheduledStart).TotalDays / conDaysPerWeek
        End Get
    End Property

    Public ReadOnly Property SpanDurationActualWeeks7d() As Double
        Get
            If mActualFinish = Nothing Then
                SpanDurationActualWeeks7d = mDurationComplete / conMinutesPerDay / conDaysPerWeek
            Else
                SpanDurationActualWeeks7d = mActualFinish.Subtract(mActualStart).TotalDays / conDaysPerWeek
            End If
        End Get
    End Property

    Public ReadOnly Property SpanDurationMonths() As Double
        Get
            Dim endDateTime As Date
            Dim startDateTime As Date

            If mActualStart = Nothing Then
                startDateTime = mScheduledStart
            Else
                startDateTime = mActualStart
            End If

            If mActualFinish = Nothing Then
                endDateTime = mScheduledFinish
            Else
                endDateTime = mActualFinish
            End If

            Dim timeSpan = endDateTime.Subtract(startDateTime)
            SpanDurationMonths = timeSpan.TotalDays / 30
        End Get
    End Property

    Public ReadOnly Property SpanDurationScheduledMonths() As Double
        Get
            SpanDurationScheduledMonths = mScheduledFinish.Subtract(mScheduledStart).TotalDays / 30
        End Get
    End Property

    Public ReadOnly Property SpanDurationActualMonths() As Double
        Get
            If mActualFinish = Nothing Then
                SpanDurationActualMonths = mDurationComplete / conMinutesPerDay / 30
            Else
                SpanDurationActualMonths = mActualFinish.Subtract(mActualStart).TotalDays / 30
            End If
        End Get
    End Property

    Public ReadOnly Property SpanDurationYears() As Double
        Get
            Dim endDateTime As Date
            Dim startDateTime As Date

            If mActualStart = Nothing Then
                startDateTime = mScheduledStart
            Else
                startDateTime = mActualStart
            End If

            If mActualFinish = Nothing Then
                endDateTime = mScheduledFinish
            Else
                endDateTime = mActualFinish
            End If

            Dim timeSpan = endDateTime.Subtract(startDateTime)
            SpanDurationYears = timeSpan.TotalDays / 365
        End Get
    End Property

    'BEGIN NEW FUNCTION 7/20/11
    Public ReadOnly Property SpanDurationScheduledYears() As Double
        Get
            SpanDurationScheduledYears = mScheduledFinish.Subtract(mScheduledStart).TotalDays / 365
        End Get
    End Property

    Public ReadOnly Property SpanDurationActualYears() As Double
        Get
            If mActualFinish = Nothing Then
                SpanDurationActualYears = mDurationComplete / conMinutesPerDay / 365
            Else
                SpanDurationActualYears = mActualFinish.Subtract(mActualStart).TotalDays / 365
            End If
        End Get
    End Property
    'END NEW FUNCTION 7/20/11

    'BEGIN NEW FUNCTION 7/20/11
    Public ReadOnly Property WorkDurationRemainingSeconds() As Double
        'When doing remaining seconds the same thing as all seconds are to be done at the remaining level
        Get
            ' With an actual finish set, reading this overwrites mDurationComplete with
            ' WorkDurationMinutes, which in turn rewrites mDuration.
            If mActualFinish = Nothing Then
                WorkDurationRemainingSeconds = (WorkDurationMinutes - mDurationComplete) * conSecondsPerMinute
            Else
                'This should not happen that all tasks with actual finsih dates should not have any percent to be completed if this is used
                'If actual finish date is set for the task but there is still time left for completion fix it here
                'But why should a fix not take place
                mDurationComplete = CLng(WorkDurationMinutes)
                WorkDurationRemainingSeconds = 0
            End If
        End Get
    End Property

    Public ReadOnly Property WorkDurationRemainingMinutes() As Double
        Get
            If mActualFinish = Nothing Then
                ' Same overwrite as WorkDurationRemainingSeconds when an actual finish is set.
                WorkDurationRemainingMinutes = WorkDurationMinutes - mDurationComplete
            Else
                'This should not happen that all tasks with actual finsih dates should not have any percent to be completed if this is used
                'If actual finish date is set for the task but there is still time left for completion fix it here
                'But why should a fix not take place
                mDurationComplete = CLng(WorkDurationMinutes)
                WorkDurationRemainingMinutes = 0
            End If
        End Get
    End Property

    Public ReadOnly Property WorkDurationRemainingHours() As Double
        Get
            If mActualFinish = Nothing Then
                ' Same overwrite as WorkDurationRemainingSeconds when an actual finish is set.
                WorkDurationRemainingHours = (WorkDurationMinutes - mDurationComplete) / conMinutesPerHour
            Else
                'This should not happen that all tasks with actual finsih dates should not have any percent to be completed if this is used
                'If actual finish date is set for the task but there is still time left for completion fix it here
                'But why should a fix not take place
                mDurationComplete = CLng(WorkDurationMinutes)
                WorkDurationRemainingHours = 0
            End If
        End Get
    End Property
    Public ReadOnly Property WorkDurationRemainingDays() As Double
        Get
            If mActualFinish = Nothing Then
                ' Divides by working minutes per day, unlike SpanDurationRemainingDays, which
                ' divides by calendar minutes per day.
                WorkDurationRemainingDays = (WorkDurationMinutes - mDurationComplete) / conWorkMinutesPerDay
            Else
                'This should not happen that all tasks with actual finsih dates should not have any percent to be completed if this is used
                'If actual finish date is set for the task but there is still time left for completion fix it here
                'But why should a fix not take place
                mDurationComplete = CLng(WorkDurationMinutes)
                WorkDurationRemainingDays = 0
            End If
        End Get
    End Property
    'END NEW TO TAKE CARE OF DURATION HERE SHORT AND LONG FOR VARIOUS DURATION FORMS IN HERE 3/7/11

    Public ReadOnly Property WorkDurationRemainingWeeks5d() As Double
        Get
            WorkDurationRemainingWeeks5d = WorkDurationRemainingDays / conDaysPerWorkWeek
        End Get
    End Property
    Public ReadOnly Property WorkDurationRemainingWeeks7d() As Double
        Get
            WorkDurationRemainingWeeks7d = WorkDurationRemainingDays / conDaysPerWeek
        End Get
    End Property
    Public ReadOnly Property WorkDurationRemainingMonths() As Double
        Get
            WorkDurationRemainingMonths = WorkDurationRemainingDays / 30
        End Get
    End Property
    Public ReadOnly Property WorkDurationRemainingYears() As Double
        Get
            WorkDurationRemainingYears = WorkDurationRemainingDays / 365
        End Get
    End Property
    'END NEW FUNCTION 7/20/11

    Public ReadOnly Property WorkDurationSeconds() As Double
        Get
            Dim endDate As Date
            Dim startDate As Date

            If mActualStart = Nothing Then
                startDate = mScheduledStart
            Else
                startDate = mActualStart
            End If

            If mActualFinish = Nothing Then
                endDate = mScheduledFinish
            Else
                endDate = mActualFinish
            End If

            WorkDurationSeconds = WorkDurationSecondsBetweenDates(startDate, endDate)
        End Get
    End Property

    'This is from the proposed schedule only
    Public ReadOnly Property WorkDurationScheduledSeconds() As Double
        Get
            WorkDurationScheduledSeconds = WorkDurationSecondsBetweenDates(mScheduledStart, mScheduledFinish)
        End Get
    End Property

    'This is from the actual start and finish dates recorded by the user
    Public ReadOnly Property WorkDurationActualSeconds() As Double
        Get
            If mActualFinish = Nothing Then
                WorkDurationActualSeconds = (mDurationComplete * 60)
            Else
                WorkDurationActualSeconds = WorkDurationSecondsBetweenDates(mActualStart, mActualFinish)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Unlike the minutes version, this does not change mDuration.
    ''' </summary>
    Public ReadOnly Property WorkDurationSecondsBetweenDates(ByVal pStart As Date, ByVal pFinish As Date) As Double
        Get
            WorkDurationSecondsBetweenDates = mProject.ProjSpan.WorkSecondsBetween(mTaskCalendarZid, pStart, pFinish)
        End Get
    End Property

    'BEGIN NEW FUNCTION 7/20/11
    Public ReadOnly Property WorkDurationMinutes() As Double
        Get
            Dim endDate As Date
            Dim startDate As Date

            If mActualStart = Nothing Then
                startDate = mScheduledStart
            Else
                startDate = mActualStart
            End If

            If mActualFinish = Nothing Then
                endDate = mScheduledFinish
            Else
                endDate = mActualFinish
            End If

            ' Reversed dates give zero, and in that case mDuration is left untouched.
            If endDate < startDate Then
                WorkDurationMinutes = 0
            Else
                WorkDurationMinutes = WorkDurationMinutesBetweenDates(startDate, endDate)
            End If
        End Get
    End Property

    'This is from the proposed schedule only
    Public ReadOnly Property WorkDurationScheduledMinutes() As Double
        Get
            WorkDurationScheduledMinutes = WorkDurationMinutesBetweenDates(mScheduledStart, mScheduledFinish)
        End Get
    End Property
    'This is from the actual start and finish dates recorded by the user
    Public ReadOnly Property WorkDurationActualMinutes() As Double
        Get
            ' Without an actual finish, completed minutes are clamped to mDuration, and remaining
            ' is zeroed only when clamping happens.
            If mActualFinish = Nothing Then
                If mDurationComplete > mDuration Then
                    mDurationComplete = mDuration
                    mDurationRemaining = 0
                End If
                ' The result is rounded to whole minutes even though the property is Double.
                WorkDurationActualMinutes = mDurationComplete 'In minutes
            Else
                ' With an actual finish, completed minutes are recomputed from the actual dates.
                ' The same call sets mDuration to that value, so the two end up equal.
                mDurationComplete = CLng(WorkDurationMinutesBetweenDates(mActualStart, mActualFinish))
                WorkDurationActualMinutes = mDurationComplete 'In minutes
            End If
        End Get
    End Property

    Public ReadOnly Property WorkDurationMinutesBetweenDates(ByVal pStart As Date, ByVal pFinish As Date) As Double
        Get
            WorkDurationMinutesBetweenDates = mProject.ProjSpan.WorkMinutesBetween(mTaskCalendarZid, pStart, pFinish)
            ' Every read rewrites mDuration with these minutes, rounded by CInt. Reading
            ' WorkDurationMinutes, WorkDurationScheduledMinutes, WorkDurationActualMinutes or any
            ' WorkDurationRemaining property therefore also changes DurationMinutes and
            ' DurationHours. CInt rounds halves to even, so 90.5 becomes 90 and 91.5 becomes 92.
            mDuration = CInt((WorkDurationMinutesBetweenDates))
        End Get
    End Property

    Public ReadOnly Property WorkDurationHours() As Double
        Get
            Dim endDate As Date
            Dim startDate As Date

            If mActualStart = Nothing Then
                startDate = mScheduledStart
            Else
                startDate = mActualStart
            End If

            If mActualFinish = Nothing Then
                endDate = mScheduledFinish
            Else
                endDate = mActualFinish
            End If

            WorkDurationHours = WorkDurationHoursBetweenDates(startDate, endDate)
        End Get
    End Property

    'This is from the proposed schedule only
    Public ReadOnly Property WorkDurationScheduledHours() As Double
        Get
            WorkDurationScheduledHours = WorkDurationHoursBetweenDates(mScheduledStart, mScheduledFinish)
        End Get
    End Property

    Public ReadOnly Property WorkDurationActualHours() As Double
        Get
            If mActualFinish = Nothing Then
                WorkDurationActualHours = mDurationComplete / conMinutesPerHour
            Else
                WorkDurationActualHours = WorkDurationHoursBetweenDates(mActualStart, mActualFinish)
            End If
        End Get
    End Property

    Public ReadOnly Property WorkDurationHoursBetweenDates(ByVal pStart As Date, ByVal pFinish As Date) As Double
        Get
            WorkDurationHoursBetweenDates = mProject.ProjSpan.WorkHoursBetween(mTaskCalendarZid, pStart, pFinish)
        End Get
    End Property

    Public ReadOnly Property WorkDurationDays() As Double
        Get
            Dim endDate As Date
            Dim startDate As Date

            If mActualStart = Nothing Then
                startDate = mScheduledStart
            Else
                startDate = mActualStart
            End If

            If mActualFinish = Nothing Then
                endDate = mScheduledFinish
            Else
                endDate = mActualFinish
            End If

            'SS Library 3.3.196.212 This works well if the start and end dates are set.
            '12/16/2011 - I put in this IF to handle the task type
            'Also note that the "Maximum" bar is set to Full Span duration, but the work days
            '   are based on the Work Duration.  This makes sense for tasks with any buffer
            '   since if you use one day work but 1.5 dsys max, the bar will be 1.5 days long, but
            '   the work days is only one day. If this is full lnehgt task the span duration and
            '   work duration should be the same so it does not much matter.
            'IF THE TASK IS WORK TYPE THEN USE THE WORK DURATION LINE. CONVERT IT TO Work Days! OTHERWISE THE SPAN is used.
            If mDurationType = DalreliaGeneral.eDurationType.WorkTime Then
                ' Work-time tasks count working days on the task calendar. Other types count
                ' inclusive elapsed days with time of day, so Monday 08:00 to Wednesday 17:00
                ' gives 3.375.
                WorkDurationDays = mProject.ProjSpan.WorkDaysBetweenDates(mTaskCalendarZid, startDate, endDate, 0)
            Else
                Dim timeSpan = endDate.Subtract(startDate)
                WorkDurationDays = timeSpan.TotalDays + 1
            End If
        End Get
    End Property

    'This is from the proposed schedule only
    Public ReadOnly Property WorkDurationScheduledDays() As Double
        Get
            WorkDurationScheduledDays = mProject.ProjSpan.WorkDaysBetweenDates(mTaskCalendarZid, mScheduledStart, mScheduledFinish, 0)
        End Get
    End Property

    Public ReadOnly Property WorkDurationActualDays() As Double
        Get
            If mActualFinish = Nothing Then
                ' Divides by working minutes per day, not calendar minutes.
                WorkDurationActualDays = mDurationComplete / conWorkMinutesPerDay
                '3.2.0.21 This is to compensate for a problem not yet known which does not register the mActualStart value
                'if mDurationComplete is filled when the user just marks it complete.
            Else
                ' This stores the scheduled start in mActualStart. From then on the span and work
                ' properties treat the task as having an actual start.
                If mActualStart = Nothing Then mActualStart = mScheduledStart

                WorkDurationActualDays = mProject.ProjSpan.WorkDaysBetweenDates(mTaskCalendarZid, mActualStart, mActualFinish, 0)
            End If
        End Get
    End Property

    Public ReadOnly Property WorkDurationDaysBetweenDates(ByVal pProjSpan As cProjectSpan, ByVal pStart As Date, ByVal pFinish As Date) As Double
        Get
            ' When the task is flagged as copied, this getter permanently replaces
            ' mTaskCalendarZid with the original id, so every later calculation on this task uses
            ' that calendar as well. The span passed in is used instead of mProject.ProjSpan.
            If mCopiedToDifferentProject Then mTaskCalendarZid = mOriginalTaskCalendarID
            WorkDurationDaysBetweenDates = pProjSpan.WorkDaysBetweenDates(mTaskCalendarZid, pStart, pFinish, 0)
        End Get
    End Property

End Class
