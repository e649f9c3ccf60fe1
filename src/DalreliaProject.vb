' Navigates a project's ordered list of calendar days by workday, turns work durations into dates,
' and defines a day span and a time-of-day work block. cProjectSpan walks mDayList by position and
' tests each day against the calendar chosen by pCalID. When the list runs out, some methods call
' AddWorkDays or InsertWorkDays and retry, and some also redraw the project's calendar and chart.
' NextWorkDayFromDay and PrevWorkDayFromDay store each day they find in mSelectedDay, and the
' multi-day and duration methods are built from those single steps. cSpan pairs a start and end
' day with workday flags and a date key. cWorkTimeBlock keeps a start and end time as hour, minute
' and second, derives its spans and working time from them, saves and loads itself as a binary
' record, and draws itself as a bar whose rectangles then serve its hit tests.
Imports System.IO
Imports System.Runtime.Serialization
Imports Dalrelia.DalreliaGeneral

Partial Public Class cProjectSpan

    'used by project calendar view

    ''' <summary>
    ''' Precondition: pDate is Truncated
    ''' </summary>
    Public ReadOnly Property NextDayFromDate(ByVal pDate As Date) As cCalendarDay
        Get
            Dim NextDayIndex As Int32
            Dim BaseDay As cCalendarDay

            ' Looks up the day's entry with Day(pDate), then takes the entry after it in mDayList
            ' by position. The result is the next calendar entry whether or not it is a workday,
            ' and Nothing when pDate has no entry or is the last one. IndexOf scans the list, so
            ' each call costs time in proportion to the list length.
            BaseDay = Day(pDate)
            If BaseDay Is Nothing Then Return Nothing
            NextDayIndex = mDayList.IndexOf(BaseDay) + 1
            If NextDayIndex >= mDayList.Count Then Return Nothing
            Return mDayList(NextDayIndex)
        End Get
    End Property

    ' Precondition: pDate IsNot Truncated
    Public ReadOnly Property NextWorkDayFromDate(ByVal pCalID As Int32, ByVal pDate As Date) As cCalendarDay
        Get
            Dim BaseDay As cCalendarDay
            Dim NextDay As cCalendarDay

            On Error GoTo ErrorHandler
            ' Dropping the time part before the lookup lets a date with a time of day, such as
            ' 9:30 on a given day, find the same entry as midnight of that day.
            pDate = pDate.Date
            BaseDay = Day(pDate)
            If BaseDay Is Nothing Then Return Nothing
            ' The search starts with the day after pDate, so pDate itself is never returned even
            ' when it is a workday. Each step is checked against calendar pCalID, and the walk
            ' stops with Nothing at the end of mDayList instead of extending it.
            NextDay = NextDayFromDay(BaseDay)
            If NextDay Is Nothing Then Return Nothing
            While Not NextDay.Workday(pCalID)
                NextDay = NextDayFromDay(NextDay)
                If NextDay Is Nothing Then Return Nothing
            End While
            Return NextDay

' A runtime error jumps here, and Exit Property returns the default value, Nothing, after printing
' the message to the debug output.
ErrorHandler:
            Debug.Print("colProjectDays:NextWorkDay - " & Err.Description)
            Err.Clear()
            Exit Property
        End Get
    End Property

    Public ReadOnly Property NextWorkDateFromDate(ByVal pCalID As Int32, ByVal pDate As Date) As Date

        Get
            Dim BaseDay As cCalendarDay
            Dim NextDay As cCalendarDay

            On Error GoTo ErrorHandler
            ' Unlike NextWorkDayFromDate, pDate is looked up as passed, without dropping its time
            ' part. Running past the end of the list gives Date.MaxValue, while an error caught
            ' below returns the default Date, which equals Date.MinValue.
            BaseDay = Day(pDate)
            If BaseDay Is Nothing Then Return Date.MaxValue
            NextDay = NextDayFromDay(BaseDay)
            If NextDay Is Nothing Then Return Date.MaxValue
            While Not NextDay.Workday(pCalID)
                NextDay = NextDayFromDay(NextDay)
                If NextDay Is Nothing Then Return Date.MaxValue
            End While
            Return NextDay.DayDate

ErrorHandler:
            Debug.Print("colProjectDays:NextWorkDay - " & Err.Description)
            Err.Clear()
            Exit Property
        End Get
    End Property

    Public ReadOnly Property NextWorkDayFromDay(ByVal pCalZID As Int32, ByVal pDay As cCalendarDay) As cCalendarDay
        Get
            Dim BaseDay As cCalendarDay
            Dim NextDay As cCalendarDay

            On Error GoTo ErrorHandler
            BaseDay = pDay
            If BaseDay Is Nothing Then Return Nothing
            ' When the day list ends, AddWorkDays is asked for 30 more days and the search
            ' restarts from pDay, not from the last day reached. If the list still ends there, the
            ' search gives up with Nothing.
            NextDay = NextDayFromDay(BaseDay)
            If NextDay Is Nothing Then
                AddWorkDays(mProject, pCalZID, 30)
                NextDay = NextDayFromDay(pDay)
                If NextDay Is Nothing Then
                    Debug.Print("Cannot Add Work Days")
                    Return Nothing
                End If
            End If
            ' The same extend-and-restart step runs inside the loop. A run of non-workdays that
            ' reaches past the end of the list therefore triggers another AddWorkDays call rather
            ' than failing at once.
            While Not NextDay.Workday(pCalZID)
                NextDay = NextDayFromDay(NextDay)
                If NextDay Is Nothing Then
                    AddWorkDays(mProject, pCalZID, 30)
                    NextDay = NextDayFromDay(pDay)
                    If NextDay Is Nothing Then
                        Debug.Print("Cannot Add Work Days")
                        Return Nothing
                    End If
                End If
            End While
            ' The found day also becomes mSelectedDay, so each successful call moves the selection
            ' as a side effect, including every step made by WorkDaysFromDay.
            mSelectedDay = NextDay
            Return NextDay

ErrorHandler:
            Debug.Print("colProjectDays:NextWorkDay - " & Err.Description)
            Err.Clear()
            Exit Property
        End Get
    End Property

    ''' <summary>
    ''' Returns the pDays Work Day from pDay in pCalendar
    ''' pDays can be positive or negative
    ''' If pDays is positive, it is equal to the number of work days to be returned from pDay
    ''' If pDays is negative, it is the number of work days prior to pDay to be returned
    ''' </summary>
    Public ReadOnly Property WorkDaysFromDay(ByVal pCalID As Int32, ByVal pDay As cCalendarDay, ByVal pDays As Int32) As cCalendarDay
        Get
            Dim WorkDays As Int32
            Dim ReturnDay As cCalendarDay

            On Error GoTo ErrorHandler
            If pDay Is Nothing Then Return Nothing
            ' Counting is done by repeated single steps. For pDays = -3 the first call gives the
            ' first workday before pDay, and the loop from -2 to -3 makes two more calls, landing
            ' on the third. A Nothing inside the loop is passed to the next call, which returns
            ' Nothing again, so a failure carries through to the result.
            If pDays < 0 Then
                ReturnDay = PrevWorkDayFromDay(pCalID, pDay)
                If ReturnDay Is Nothing Then Return Nothing
                If pDays = -1 Then Return ReturnDay
                For WorkDays = -2 To pDays Step -1
                    ReturnDay = PrevWorkDayFromDay(pCalID, ReturnDay)
                Next
            Else
                ' For pDays = 3 the first call plus the loop from 2 to 3 make three steps forward,
                ' and each step may extend the list and moves mSelectedDay. pDays = 0 returns pDay
                ' unchanged even when it is not a workday.
                If pDays > 0 Then
                    ReturnDay = NextWorkDayFromDay(pCalID, pDay)
                    If ReturnDay Is Nothing Then Return Nothing
                    If pDays = 1 Then Return ReturnDay
                    For WorkDays = 2 To pDays
                        ReturnDay = NextWorkDayFromDay(pCalID, ReturnDay)
                    Next
                Else
                    ReturnDay = pDay
                End If
            End If
            Return ReturnDay

ErrorHandler:
            Debug.Print("colProjectDays:NextWorkDay - " & Err.Description)
            Err.Clear()
            Exit Property
        End Get
    End Property

    ''' <summary>
    ''' Returns the pDays Work Day from pDate in calendar pCalID
    ''' pDays can be positive or negative
    ''' If pDays is positive, it is equal to the number of work days to be returned from pDay
    ''' If pDays is negative, it is the number of work days prior to pDay to be returned
    ''' </summary>
    Public ReadOnly Property WorkDaysFromDate(ByVal pProject As cDalreliaProject, pCalID As Int32, ByVal pDate As Date, ByVal pDays As Int32) As Date
        Get
            On Error GoTo ErrorHandler

            Dim WorkDaysCount As Int64
            Dim BaseDay As cCalendarDay
            Dim NextDay As cCalendarDay
            Dim PrevDay As cCalendarDay
            Dim NewWorkDays As Int32

            ' Returning Nothing from a Date property gives the default Date, which equals
            ' Date.MinValue, the same value as the failure returns below.
            BaseDay = Day(pDate)
            If BaseDay Is Nothing Then Return Nothing
            ' Backward case: WorkDaysCount drops by one for each workday stepped over, and the
            ' loop ends once it equals pDays. From a workday with pDays = -2, the count goes 0,
            ' -1, -2, and the result is the second workday before pDate.
            If pDays < 0 Then
                If BaseDay.Workday(pCalID) Then
                    WorkDaysCount = 0
                Else
                    WorkDaysCount = 1
                End If
                NextDay = BaseDay
                While WorkDaysCount > pDays
                    PrevDay = NextDay
                    NextDay = PrevDayFromDay(NextDay)
                    If NextDay IsNot Nothing Then
                        If NextDay.Workday(pCalID) Then
                            WorkDaysCount = WorkDaysCount - 1
                        End If
                    Else
                        ' At the start of mDayList, at least 30 days are requested, or the
                        ' remaining count if that is larger: WorkDaysCount = -5 and pDays = -50
                        ' give 45. After InsertWorkDays succeeds, the calendar and chart are
                        ' redrawn and the step is retried from PrevDay, the last day that was
                        ' reached.
                        NewWorkDays = CInt(WorkDaysCount - pDays)
                        If NewWorkDays < 30 Then NewWorkDays = 30
                        If InsertWorkDays(pProject, pCalID, NewWorkDays) Then
                            pProject.ProjChart.pbxCalendarRefresh()
                            pProject.ProjChart.pbxChartRefresh()
                            NextDay = PrevDayFromDay(PrevDay)
                            If NextDay IsNot Nothing Then
                                If NextDay.Workday(pCalID) Then
                                    WorkDaysCount = WorkDaysCount - 1
                                End If
                            Else
                                Debug.Print("Invalid Prev tWorkDay: cProjectCalendar:WorkDaysFrom")
                                Return Date.MinValue
                            End If
                        Else
                            Debug.Print("InsertWorkDays Error in WorkDaysFrom: pDays{0}, CurrentWorkDays{1}", pDays, WorkDaysCount)
                            Return Date.MinValue
                        End If
                    End If
                End While

            Else
                If BaseDay.Workday(pCalID) Then
                    WorkDaysCount = 0
                Else
                    WorkDaysCount = 0
                End If
                NextDay = BaseDay
                ' Forward case: the count rises by one for each workday stepped over, so from
                ' pDate with pDays = 3 the result is the third workday after it. pDays = 0 skips
                ' the loop and returns pDate's own date.
                While WorkDaysCount < pDays
                    PrevDay = NextDay
                    NextDay = NextDayFromDay(NextDay)
                    If NextDay IsNot Nothing Then
                        If NextDay.Workday(pCalID) Then WorkDaysCount = WorkDaysCount + 1
                    Else
                        ' At the end of the list at least 30 days are added. With pDays = 40 and
                        ' 25 already counted, the remainder of 15 is raised to 30, while pDays =
                        ' 60 with 10 counted asks for 50. The retry resumes from PrevDay after the
                        ' calendar and chart are redrawn.
                        If pDays - WorkDaysCount < 30 Then
                            NewWorkDays = 30
                        Else
                            NewWorkDays = CInt(pDays - WorkDaysCount)
                        End If
                        If AddWorkDays(pProject, pCalID, NewWorkDays) Then
                            pProject.ProjChart.pbxCalendarRefresh()
                            pProject.ProjChart.pbxChartRefresh()
                            NextDay = NextDayFromDay(PrevDay)
                            If NextDay IsNot Nothing Then
                                If NextDay.Workday(pCalID) Then WorkDaysCount = WorkDaysCount + 1
                            Else
                                Debug.Print("Invalid Next tWorkDay: cProjectCalendar:WorkDaysFrom")
                                Return Date.MinValue
                            End If
                        Else
                            Debug.Print("AddWorkDays Error in WorkDaysFrom: pDays{0}, CurrentWorkDays{1}", pDays, WorkDaysCount)
                            Return Date.MinValue
                        End If
                    End If
                End While
            End If
            ' NextDay holds the last day visited in either direction. For a nonzero pDays, that is
            ' the workday where the count was reached.
            Return NextDay.DayDate

ErrorHandler:
            Debug.Print("colProjectDays:NextWorkDay - " & Err.Description)
            Err.Clear()
            Exit Property
        End Get
    End Property

    Public ReadOnly Property WorkDaysFromWorkDay(ByVal pCalID As Int32, ByVal pWorkDay As cCalendarDay, ByVal pWorkDays As Int32) As cCalendarDay
        Get
            Dim PrevDay As cCalendarDay
            Dim BaseWorkDays As Int32
            Dim ReturnDay As cCalendarDay

            ' With pWorkDays = 0 the result is pWorkDay itself if it is a workday, otherwise the
            ' next workday after it.
            If pWorkDay Is Nothing Then Return Nothing
            If Not pWorkDay.Workday(pCalID) Then
                ReturnDay = NextWorkDayFromDay(pCalID, pWorkDay)
            Else
                ReturnDay = pWorkDay
            End If
            If pWorkDays = 0 Then Return ReturnDay
            ' Distance is measured as each day's WorkDays value minus that of pWorkDay, rather
            ' than by counting steps, and the loops stop when that difference reaches pWorkDays. A
            ' step that returns the same day it started from ends the loop, so no pass can repeat
            ' forever on one day.
            BaseWorkDays = pWorkDay.WorkDays(pCalID)
            If pWorkDays < 0 Then
                ReturnDay = PrevWorkDayFromDay(pCalID, pWorkDay)
                If ReturnDay IsNot Nothing Then
                    Do While ReturnDay.WorkDays(pCalID) - BaseWorkDays > pWorkDays
                        PrevDay = ReturnDay
                        ReturnDay = PrevWorkDayFromDay(pCalID, PrevDay)
                        If ReturnDay Is Nothing Then
                            ' Reaching the start of the list asks InsertWorkDays on mProject for
                            ' 30 more days, redraws the calendar and chart, and retries from
                            ' PrevDay. A second Nothing after a successful insert returns Nothing.
                            If InsertWorkDays(mProject, pCalID, 30) Then
                                mProject.ProjChart.pbxCalendarRefresh()
                                mProject.ProjChart.pbxChartRefresh()
                                ReturnDay = PrevWorkDayFromDay(pCalID, PrevDay)
                                If ReturnDay Is Nothing Then
                                    Debug.Print("Invalid Prev tWorkDay: cProjectCalendar:WorkDaysFrom")
                                    Return Nothing
                                End If
                            Else
                                Debug.Print("InsertWorkDays Error in WorkDaysFrom")
                            End If
                        End If
                        If ReturnDay Is PrevDay Then Exit Do
                    Loop
                Else
                    Return Nothing
                End If
            Else
                If pWorkDays > 0 Then
                    ' Forward steps rely on NextWorkDayFromDay, which extends the list itself when
                    ' the end is reached and updates mSelectedDay on each step.
                    ReturnDay = NextWorkDayFromDay(pCalID, pWorkDay)
                    Do While ReturnDay.WorkDays(pCalID) - BaseWorkDays < pWorkDays
                        PrevDay = ReturnDay
                        ReturnDay = NextWorkDayFromDay(pCalID, PrevDay)
                        If ReturnDay Is PrevDay Then Exit Do
                    Loop
                End If
            End If
            Return ReturnDay
        End Get
    End Property

    Public ReadOnly Property PrevDayFromDay(ByVal pDay As cCalendarDay) As cCalendarDay
        Get
            Dim PrevDayIndex As Int32

            If pDay Is Nothing Then Return Nothing
            ' IndexOf gives -1 for a day not in mDayList, so both the first entry and an unknown
            ' day make the index negative and return Nothing. No days are inserted here; the
            ' WorkDay variants do that.
            PrevDayIndex = mDayList.IndexOf(pDay) - 1
            If PrevDayIndex < 0 Then Return Nothing
            Return mDayList(PrevDayIndex)
        End Get
    End Property

    Public ReadOnly Property PrevDayFromDate(ByVal pDate As Date) As cCalendarDay
        Get
            Dim PrevDayIndex As Int32
            Dim BaseDay As cCalendarDay

            BaseDay = Day(pDate)
            If BaseDay Is Nothing Then Return Nothing
            ' Same position rule as PrevDayFromDay, applied to the entry that Day(pDate) finds.
            PrevDayIndex = mDayList.IndexOf(BaseDay) - 1
            If PrevDayIndex < 0 Then Return Nothing
            Return mDayList(PrevDayIndex)
        End Get
    End Property

    Public ReadOnly Property PrevWorkDateFromDate(ByVal pCalID As Int32, ByVal pDate As Date) As Date
        Get
            Dim BaseDay As cCalendarDay

            BaseDay = Day(pDate)
            If BaseDay Is Nothing Then Return Date.MinValue
            ' Delegates to PrevWorkDayFromDay, which may insert days at the start of the list and
            ' also sets mSelectedDay.
            Return PrevWorkDayFromDay(pCalID, BaseDay).DayDate
        End Get
    End Property

    Public ReadOnly Property PrevWorkDayFromDate(ByVal pCalID As Int32, ByVal pDate As Date) As cCalendarDay
        Get
            Dim BaseDay As cCalendarDay

            BaseDay = Day(pDate)
            If BaseDay Is Nothing Then Return Nothing
            Return PrevWorkDayFromDay(pCalID, BaseDay)
        End Get
    End Property

    Public ReadOnly Property PrevWorkDayFromWorkDay(ByVal pCalID As Int32, ByVal pWorkDay As cCalendarDay) As cCalendarDay
        Get
            Dim PrevDayIndex As Int32

            If pWorkDay Is Nothing Then Return Nothing
            ' A non-workday falls back to the day-list search. A workday is looked up by position
            ' in mWorkDayList, a separate list, so no days are inserted and the first entry of
            ' that list gives Nothing. pCalID is used only for this workday test; the entry taken
            ' from mWorkDayList is not checked against it.
            If Not pWorkDay.Workday(pCalID) Then Return PrevWorkDayFromDay(pCalID, pWorkDay)
            PrevDayIndex = mWorkDayList.IndexOf(pWorkDay) - 1
            If PrevDayIndex < 0 Then Return Nothing
            Return mWorkDayList(PrevDayIndex)
        End Get
    End Property

    Public ReadOnly Property PrevWorkDayFromDay(ByVal pCalZID As Int32, ByVal pDay As cCalendarDay) As cCalendarDay
        Get
            Dim PrevDay As cCalendarDay

            On Error GoTo ErrorHandler
            If pDay Is Nothing Then Return Nothing
            ' Mirror of NextWorkDayFromDay, going backwards. At the start of mDayList,
            ' InsertWorkDays is asked for 30 days and the walk restarts from pDay; the day found
            ' is stored in mSelectedDay.
            PrevDay = PrevDayFromDay(pDay)
            If PrevDay Is Nothing Then
                InsertWorkDays(mProject, pCalZID, 30)
                PrevDay = PrevDayFromDay(pDay)
                If PrevDay Is Nothing Then
                    Debug.Print("Cannot Get Previous Work Day")
                    Return Nothing
                End If
            End If
            While Not PrevDay.Workday(pCalZID)
                PrevDay = PrevDayFromDay(PrevDay)
                If PrevDay Is Nothing Then
                    InsertWorkDays(mProject, pCalZID, 30)
                    PrevDay = PrevDayFromDay(pDay)
                    If PrevDay Is Nothing Then
                        Debug.Print("Cannot Get Previous Work Day")
                        Return Nothing
                    End If
                End If
            End While
            mSelectedDay = PrevDay
            Return PrevDay

ErrorHandler:
            Debug.Print("colProjectDays:PrevWorkDay - " & Err.Description)
            Err.Clear()
            Exit Property
        End Get
    End Property


    ''' <summary>
    ''' Calculates and returns the number of worktimeunits betwen workday1 and workday2
    ''' WorkdayRange = Workday1->2 Closed Interval, Overlap = 1/2 unit, includes both workdays
    ''' OpenInterval WorkdayRange = (Workday1->2) Overlap = 1/2 unit, does not include either workday
    ''' ClosedInterval WorkdayRange = [Workday1->2] Overlap = 0, includes both days
    ''' Precondition:  Workday1 is prior to (less than) Workday2
    ''' </summary>
    ''' <param name="pCalID">Allows calendar selection</param>
    ''' <param name="pDay1">Earlier day in the range of days to be reurned</param>
    ''' <param name="pDay2">Later day in the range of days to be returned</param>
    ''' <param name="pUnits">Specifies the units to be returned</param>
    ''' <returns>Number of Work units of the specified unit type between Days1 and Day2</returns>
    Public Function WorkTimeBetween(ByVal pCalID As Int32, ByVal pDay1 As Date, ByVal pDay2 As Date, Optional ByVal pUnits As Int32 = eUnitsTime.Minutes) As Double
        ' Each unit goes to its own helper, and the day-based units all start from
        ' WorkDaysBetweenDates with 0 as its last argument. Any unit not listed, such as the Work
        ' units, falls through to minutes.
        Select Case pUnits
            Case eUnitsTime.Seconds
                Return WorkSecondsBetween(pCalID, pDay1, pDay2)
            Case eUnitsTime.Minutes
                Return WorkMinutesBetween(pCalID, pDay1, pDay2)
            Case eUnitsTime.Hours
                Return WorkHoursBetween(pCalID, pDay1, pDay2)
            Case eUnitsTime.Days
                Return WorkDaysBetweenDates(pCalID, pDay1, pDay2, 0)
            Case eUnitsTime.Weeks
                Return WorkDaysBetweenDates(pCalID, pDay1, pDay2, 0) / 5
            Case eUnitsTime.WorkWeeks
                Return WorkDaysBetweenDates(pCalID, pDay1, pDay2, 0) / 7
            Case eUnitsTime.CalendarWeeks
                Return WorkDaysBetweenDates(pCalID, pDay1, pDay2, 0) / 30.0
            Case eUnitsTime.CalendarMonths
                Return WorkDaysBetweenDates(pCalID, pDay1, pDay2, 0) / 365
        End Select
        Return WorkMinutesBetween(pCalID, pDay1, pDay2)

    End Function

    Public ReadOnly Property WorkTimeFrom(ByVal pProject As cDalreliaProject, ByVal pCalID As Int32, ByVal pStartTime As Date, ByVal pWorkDuration As TimeSpan, ByVal pUnits As DalreliaGeneral.eUnitsTime) As Date
        Get
            ' Plain time units add the duration to pStartTime as clock time, with no calendar
            ' involved, while the Work units count only working time in calendar pCalID. Every
            ' unit from WorkDays up passes only TimeSpan.Days, the whole days, so a duration of
            ' 2.5 days moves two workdays. Units not listed fall back to work minutes.
            Select Case pUnits
                Case eUnitsTime.Seconds
                    Return pStartTime.Add(pWorkDuration)
                Case eUnitsTime.WorkSeconds
                    Return WorkSecondsFromStartTime(pCalID, pStartTime, pWorkDuration)
                Case eUnitsTime.Minutes
                    Return pStartTime.Add(pWorkDuration)
                Case eUnitsTime.WorkMinutes
                    Return WorkMinutesFromStartTime(pCalID, pStartTime, pWorkDuration)
                Case eUnitsTime.Hours
                    Return pStartTime.Add(pWorkDuration)
                Case eUnitsTime.WorkHours
                    Return WorkHoursFromStartTime(pCalID, pStartTime, pWorkDuration)
                Case eUnitsTime.Days
                    Return pStartTime.Add(pWorkDuration)
                Case eUnitsTime.WorkDays
                    Return WorkDaysFromDate(pProject, pCalID, pStartTime, pWorkDuration.Days)
                Case eUnitsTime.Weeks
                    Return WorkDaysFromDate(pProject, pCalID, pStartTime, pWorkDuration.Days)
                Case eUnitsTime.WorkWeeks
                    Return WorkDaysFromDate(pProject, pCalID, pStartTime, pWorkDuration.Days)
                Case eUnitsTime.CalendarWeeks
                    Return WorkDaysFromDate(pProject, pCalID, pStartTime, pWorkDuration.Days)
                Case eUnitsTime.CalendarMonths
                    Return WorkDaysFromDate(pProject, pCalID, pStartTime, pWorkDuration.Days)
            End Select
            Return WorkMinutesFromStartTime(pCalID, pStartTime, pWorkDuration)

        End Get
    End Property

    Public Property TotalWorkDays() As Int64
        Get
            Return mTotalWorkDays
        End Get
        Set(ByVal Value As Int64)
            mTotalWorkDays = Value
        End Set
    End Property

End Class

''' <summary>
''' Holds the first and last day of a span and whether each counts as a workday. The constructor
''' sets all four values, and the properties can change any of them later.
''' </summary>
<Serializable()> Public Class cSpan

    Private mSpanStartDay As cCalendarDay
    Private mSpanStartIsWorkday As Boolean
    Private mSpanEndDay As cCalendarDay
    Private mSpanEndIsWorkday As Boolean
    Public Sub New(ByVal pSpanStart As cCalendarDay, ByVal pStartIsWorkday As Boolean, ByVal pSpanEnd As cCalendarDay, ByVal pEndIsWorkday As Boolean)
        mSpanStartDay = pSpanStart
        mSpanStartIsWorkday = pStartIsWorkday
        mSpanEndDay = pSpanEnd
        mSpanEndIsWorkday = pEndIsWorkday
    End Sub
    Public ReadOnly Property Key() As String
        Get
            ' The start date is written year first and zero-padded, so keys sort in date order
            ' when compared as strings; in .NET formatting '/' is the culture's date separator.
            ' SpanStartDay must be set, since its DayDate is read.
            Return Format(SpanStartDay.DayDate, "yyyy/MM/dd")
        End Get
    End Property

    Public Property SpanStartIsWorkday() As Boolean
        Get
            Return mSpanStartIsWorkday
        End Get
        Set(ByVal Value As Boolean)
            mSpanStartIsWorkday = Value
        End Set
    End Property

    Public Property SpanEndIsWorkday() As Boolean
        Get
            Return mSpanEndIsWorkday
        End Get
        Set(ByVal Value As Boolean)
            mSpanEndIsWorkday = Value
        End Set
    End Property

    Public Property SpanStartDay() As cCalendarDay
        Get
            Return mSpanStartDay
        End Get
        Set(ByVal Value As cCalendarDay)
            mSpanStartDay = Value
        End Set
    End Property

    Public Property SpanEndDay() As cCalendarDay
        Get
            Return mSpanEndDay
        End Get
        Set(ByVal Value As cCalendarDay)
            mSpanEndDay = Value
        End Set
    End Property
End Class

<Serializable()> Partial Public Class cWorkTimeBlock

    ''' <summary>
    ''' Record layout, which Load reads back in the same order: a record-type byte, ID and
    ''' ClonedFromID as 8-byte integers, the name through SaveString, six 4-byte hour, minute and
    ''' second fields, then the end marker. The derived time spans, the bar rectangles and the
    ''' selection state are not written.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean

        Try
            With pBF
                .Write(CByte(eRecordType.recWorkTimeBlock))
                .Write(mID)
                .Write(mClonedFromID)
                SaveString(pBF, mName)
                .Write(mStartHour)
                .Write(mStartMinute)
                .Write(mStartSecond)
                .Write(mEndHour)
                .Write(mEndMinute)
                .Write(mEndSecond)
                ' Written as an Integer, so this writes a 4-byte value that Load reads with
                ' ReadInt32.
                .Write(CInt(eEndRecordType.recWorkTimeBlock))
            End With
            Return True
        Catch ex As Exception
            ' Any write error is shown in a message box and becomes a False result instead of
            ' propagating.
            MsgBox("Error Saving WorkTimeBlock:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        Dim lrecType As Byte
        Dim lEndRecord As Integer

        With pBF
            ' The type byte is consumed before the check, so on a mismatch the reader has already
            ' moved one byte past the start of the record.
            lrecType = .ReadByte
            If lrecType = eRecordType.recWorkTimeBlock Then
                mID = .ReadInt64
                mClonedFromID = .ReadInt64
                mName = LoadString(pBF)
                mStartHour = .ReadInt32
                mStartMinute = .ReadInt32
                mStartSecond = .ReadInt32
                mEndHour = .ReadInt32
                mEndMinute = .ReadInt32
                mEndSecond = .ReadInt32
                ' Only the hour, minute and second fields are stored, so both time spans and
                ' mTimeWorking are rebuilt here from them.
                SetStartTimeSpan()
                SetEndTimeSpan()
                mTimeWorking = mEndTimeSpan.Subtract(mStartTimeSpan)
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Loaded cWorkTimeblock: " & mStartTimeSpan.ToString & " to " & mEndTimeSpan.ToString)
                ' The end marker is checked only when the file being loaded has a build number of
                ' 126 or higher; files with a lower build are read without it. Read errors are not
                ' caught here and reach the caller.
                If pProject.sLoadFileVersion.Build >= 126 Then
                    lEndRecord = .ReadInt32
                    If lEndRecord = eEndRecordType.recWorkTimeBlock Then
                        Return True
                    Else
                        MsgBox("Error Reading WorkTimeBlock Record")
                        Return False
                    End If
                Else
                    Return True
                End If
            Else
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load colWorkDayTimes: Invalid Record")
                Return False
            End If
        End With

    End Function

    <OnDeserializing()> _
    Private Sub OnDeserializing(ByVal context As StreamingContext)
        Dim lMessage As String

        If DebugLevel1 > 3 Then
            lMessage = "....>OnDeserializing cWorkTimeBlock"
            LogMessage(LogFileName, lMessage)
        End If
    End Sub

    <OnDeserialized()> _
    Private Sub OnDeserialized(ByVal context As StreamingContext)
        Dim lMessage As String

        If DebugLevel1 > 3 Then
            lMessage = "....>OnDeserialized cWorkTimeBlock:" & mID.ToString
            LogMessage(LogFileName, lMessage)
        End If
        ' Brushes and pens are NonSerialized and come back as Nothing after deserialization, so
        ' they are recreated here.
        CreateBrushesAndPens()
    End Sub

    ''' <summary>
    ''' A selected block is filled red with a light pink border, and an unselected one light pink
    ''' with a coral border; both borders are 2 pixels wide.
    ''' </summary>
    Public Sub CreateBrushesAndPens()
        BrushNormal = New SolidBrush(Color.LightPink)
        BrushSelected = New SolidBrush(Color.Red)
        PenBorderNormal = New Pen(Color.Coral, 2)
        PenBorderSelected = New Pen(Color.LightPink, 2)
    End Sub

    Public Function Clone() As cWorkTimeBlock
        ' The copy gets ID 0 and records this block's ID in ClonedFromID. Name and times are
        ' copied and the spans and working time rebuilt, but the drawn rectangles and the
        ' selection state start empty.
        Dim lWTB As New cWorkTimeBlock(0)
        With lWTB
            .ClonedFromID = mID
            .Name = mName
            .StartHour = mStartHour
            .StartMinute = mStartMinute
            .StartSecond = mStartSecond
            .SetStartTimeSpan()
            .EndHour = mEndHour
            .EndMinute = mEndMinute
            .EndSecond = mEndSecond
            .SetEndTimeSpan()
            .TimeWorking = .EndTimeSpan.Subtract(.StartTimeSpan)
        End With
        Return lWTB
    End Function

    Public Property ClonedFromID() As Int64
        Get
            Return mClonedFromID
        End Get
        Set(ByVal Value As Int64)
            mClonedFromID = Value
        End Set
    End Property

    ''' <summary>
    ''' mClonedFromID stays 0 unless Clone, Load or its setter assigns it.
    ''' </summary>
    Private mID As Int64 = 0
    Private mClonedFromID As Int64 = 0
    Private mName As String
    Private mStartHour As Int32
    Private mStartMinute As Int32
    Private mStartSecond As Int32
    ''' <summary>
    ''' Both spans are derived from the hour, minute and second fields only when SetStartTimeSpan
    ''' and SetEndTimeSpan run. Changing a field through its property leaves the span stale until
    ''' then.
    ''' </summary>
    Private mStartTimeSpan As TimeSpan
    Private mEndHour As Int32
    Private mEndMinute As Int32
    Private mEndSecond As Int32
    Private mEndTimeSpan As TimeSpan

    'used with MILITARY HOUR ENTRIES (24 Hours a Day) Day, for constraint 
    Private mWorkDay As cCalendarDay
    ''' <summary>
    ''' Cached end minus start. The Working properties read it, so after a time change it stays out
    ''' of date until ResetTimeWorking or the TimeWorking setter runs.
    ''' </summary>
    Private mTimeWorking As TimeSpan

    ''' <summary>
    ''' Set by Draw and used by the hit tests; these rectangles stay empty until the block has been
    ''' drawn with some part on the scale.
    ''' </summary>
    Private mTimeBar As Rectangle
    Private mStartHandle As Rectangle
    Private mEndHandle As Rectangle
    Private mStartHandleSelected As Boolean
    Private mEndHandleSelected As Boolean
    Private mSelected As Boolean
    ''' <summary>
    ''' Drawing resources are left out of serialization and rebuilt by CreateBrushesAndPens.
    ''' </summary>
    <NonSerialized()> Private BrushNormal As SolidBrush
    <NonSerialized()> Private BrushSelected As SolidBrush
    <NonSerialized()> Private PenBorderNormal As Pen
    <NonSerialized()> Private PenBorderSelected As Pen
    ''' <summary>
    ''' Leaves the brushes and pens unset; Draw creates them when it finds any of them missing.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal pID As Int64)
        mID = pID
        CreateBrushesAndPens()
    End Sub

    Public Sub New(ByVal pID As Int64, ByVal pName As String)
        mID = pID
        mName = pName
        CreateBrushesAndPens()
    End Sub

    Public Sub New(ByVal pID As Int64, ByVal pName As String, ByVal pTimeBar As Rectangle)
        mID = pID
        mName = pName
        mTimeBar = pTimeBar
        CreateBrushesAndPens()
    End Sub


    ''' <summary>
    ''' Sets all six time fields, then derives both spans and the working time, so a block built
    ''' this way is ready to draw. Start 08:00:00 and end 12:30:00 give 4.5 hours.
    ''' </summary>
    Public Sub New(ByVal pID As Int64, ByVal pName As String, ByVal pStartHr As Int32, ByVal pStartMin As Int32, ByVal pStartSec As Int32, ByVal pEndHr As Int32, ByVal pEndMin As Int32, ByVal pEndSec As Int32)
        mID = pID
        mName = pName
        mStartHour = pStartHr
        mStartMinute = pStartMin
        mStartSecond = pStartSec
        mEndHour = pEndHr
        mEndMinute = pEndMin
        mEndSecond = pEndSec
        SetStartTimeSpan()
        SetEndTimeSpan()
        mTimeWorking = mEndTimeSpan.Subtract(mStartTimeSpan)
        CreateBrushesAndPens()
    End Sub

    ''' <summary>
    ''' Block on whole minutes; the seconds are 0.
    ''' </summary>
    Public Sub New(ByVal pID As Int64, ByVal pName As String, ByVal pStartHr As Int32, ByVal pStartMin As Int32, ByVal pEndHr As Int32, ByVal pEndMin As Int32)
        Me.New(pID, pName, pStartHr, pStartMin, 0, pEndHr, pEndMin, 0)
    End Sub

    ''' <summary>
    ''' Rebuilds the start TimeSpan from the stored hour, minute and second. Callers that change
    ''' StartHour, StartMinute or StartSecond call this, then ResetTimeWorking.
    ''' </summary>
    Public Sub SetStartTimeSpan()
        ' The TimeSpan constructor carries overflow into larger units, so 24:00:00 becomes one
        ' day, which lets a block end at midnight.
        mStartTimeSpan = New TimeSpan(mStartHour, mStartMinute, mStartSecond)
    End Sub

    ''' <summary>
    ''' Rebuilds the end TimeSpan from the stored hour, minute and second.
    ''' </summary>
    Public Sub SetEndTimeSpan()
        mEndTimeSpan = New TimeSpan(mEndHour, mEndMinute, mEndSecond)
    End Sub

    ''' <summary>
    ''' Draws the block as a bar on the hour scale of the work time editor: pXoffset is the X of
    ''' pScaleStartHour, each hour is pPixelsPerHour wide, and the bar starts at pYoffset. The parts
    ''' outside the scale are cut off. The bar and its two end handles are kept for the hit tests
    ''' (Contains, OverStartHandle, OverEndHandle, OverTimeBar); the handles are shown while the
    ''' block is selected.
    ''' </summary>
    Public Sub Draw(ByRef pG As System.Drawing.Graphics, ByVal pPixelsPerHour As Single, ByVal pXoffset As Single, ByVal pYoffset As Single, ByVal pScaleStartHour As Int32, ByVal pScaleEndHour As Int32)
        Const cBarHeight As Integer = 20
        Const cHandleWidth As Integer = 6
        Dim lStartHours As Double = mStartTimeSpan.TotalHours
        Dim lEndHours As Double = mEndTimeSpan.TotalHours
        Dim lXStart As Integer
        Dim lXEnd As Integer

        ' Or evaluates every test, and a single missing resource rebuilds all four. This covers
        ' blocks made with the empty constructor.
        If BrushNormal Is Nothing Or BrushSelected Is Nothing Or PenBorderNormal Is Nothing Or PenBorderSelected Is Nothing Then
            CreateBrushesAndPens()
        End If

        ' Worked case: a scale of 6 to 18, 40 pixels per hour, pXoffset 10 and a block of 08:30 to
        ' 12:00 give lXStart = 10 + 2.5 × 40 = 110 and lXEnd = 10 + 6 × 40 = 250, a bar 140 wide.
        ' A block starting at 05:00 would be clipped to start at 6.
        If lStartHours < pScaleStartHour Then lStartHours = pScaleStartHour
        If lEndHours > pScaleEndHour Then lEndHours = pScaleEndHour
        If lEndHours <= lStartHours Then
            ' Nothing of the block lies on the scale.
            mTimeBar = Rectangle.Empty
            mStartHandle = Rectangle.Empty
            mEndHandle = Rectangle.Empty
            Exit Sub
        End If

        lXStart = CInt(pXoffset + (lStartHours - pScaleStartHour) * pPixelsPerHour)
        lXEnd = CInt(pXoffset + (lEndHours - pScaleStartHour) * pPixelsPerHour)

        mTimeBar = New Rectangle(lXStart, CInt(pYoffset), lXEnd - lXStart, cBarHeight)
        ' Each handle is 6 pixels wide and centred on a bar edge, so it reaches 3 pixels outside
        ' the bar: 107 to 113 for a start at 110.
        mStartHandle = New Rectangle(lXStart - cHandleWidth \ 2, CInt(pYoffset), cHandleWidth, cBarHeight)
        mEndHandle = New Rectangle(lXEnd - cHandleWidth \ 2, CInt(pYoffset), cHandleWidth, cBarHeight)

        If mSelected Then
            pG.FillRectangle(BrushSelected, mTimeBar)
            pG.DrawRectangle(PenBorderSelected, mTimeBar)
            pG.FillRectangle(Brushes.Black, mStartHandle)
            pG.FillRectangle(Brushes.Black, mEndHandle)
        Else
            pG.FillRectangle(BrushNormal, mTimeBar)
            pG.DrawRectangle(PenBorderNormal, mTimeBar)
        End If
    End Sub

    'WORK DAY TIME BLOCK SELECTION
    Public Property Selected() As Boolean
        Get
            Return mSelected
        End Get
        Set(ByVal Value As Boolean)
            mSelected = Value
        End Set
    End Property

    Public Function Contains(ByVal pPt As Point) As Boolean

        ' Testing the handles first lets a point just outside the bar but on a handle still count
        ' as a hit. Every call also rewrites mSelected, so hit-testing a point either selects this
        ' block or clears its selection.
        If EndHandleSelected(pPt) Then Return True
        If Not mTimeBar.IsEmpty Then
            If mTimeBar.Contains(pPt) Then
                mSelected = True
                Return True
            Else
                mSelected = False
                Return False
            End If
        Else
            mSelected = False
            Return False
        End If
    End Function

    ''' <summary>
    ''' Pure tests with no side effects, unlike Contains. A block that is undrawn or clipped away
    ''' has empty rectangles, which contain no point.
    ''' </summary>
    Public Function OverStartHandle(ByVal pPt As Point) As Boolean
        If mStartHandle.Contains(pPt) Then
            Return True
        End If
        Return False
    End Function

    Public Function OverEndHandle(ByVal pPt As Point) As Boolean
        If mEndHandle.Contains(pPt) Then
            Return True
        End If
        Return False
    End Function

    Public Function OverStartOrEndHandle(ByVal pPt As Point) As Boolean
        If mStartHandle.Contains(pPt) Then
            Return True
        Else
            If mEndHandle.Contains(pPt) Then
                Return True
            End If
        End If
        Return False
    End Function

    Public Function OverTimeBar(ByVal pPt As Point) As Boolean
        If mTimeBar.Contains(pPt) Then
            Return True
        End If
        Return False
    End Function

    Private Function EndHandleSelected(ByVal pPt As Point) As Boolean
        ' The start handle is tested first, so where the two handles overlap on a bar under 6
        ' pixels wide, the start handle wins. On a start-handle hit, mEndHandleSelected keeps its
        ' previous value.
        If mStartHandle.Contains(pPt) Then
            mStartHandleSelected = True
            mSelected = True
            Return True
        Else
            mStartHandleSelected = False
            If mEndHandle.Contains(pPt) Then
                mEndHandleSelected = True
                mSelected = True
                Return True
            Else
                mEndHandleSelected = False
                Return False
            End If
        End If
    End Function

    Public ReadOnly Property StartTimeSpan() As TimeSpan
        Get
            Return mStartTimeSpan
        End Get
    End Property


    Public ReadOnly Property EndTimeSpan() As TimeSpan
        Get
            Return mEndTimeSpan
        End Get
    End Property

    Public Property TimeBar() As Rectangle
        Get
            Return mTimeBar
        End Get
        Set(ByVal Value As Rectangle)
            mTimeBar = Value
        End Set
    End Property


    Public Sub ResetTimeWorking()
        ' Example: 08:00 to 12:30 gives 4:30:00, so HoursWorking is 4.5 and MinutesWorking is 270.
        ' An end earlier than the start gives a negative span.
        mTimeWorking = mEndTimeSpan.Subtract(mStartTimeSpan)
    End Sub

    Public Property TimeWorking() As TimeSpan
        Get
            Return mTimeWorking
        End Get

        Set(ByVal Value As TimeSpan)
            mTimeWorking = Value
        End Set
    End Property


    Public ReadOnly Property SecondsWorking() As Double
        Get
            ' All four Working properties read mTimeWorking, not the time fields, so they report
            ' whatever ResetTimeWorking or the setter stored last.
            Return mTimeWorking.TotalSeconds
        End Get
    End Property

    Public ReadOnly Property MinutesWorking() As Double
        Get
            Return mTimeWorking.TotalMinutes
        End Get
    End Property

    Public ReadOnly Property HoursWorking() As Double
        Get
            Return mTimeWorking.TotalHours
        End Get
    End Property

    Public ReadOnly Property DaysWorking() As Double
        Get
            Return mTimeWorking.TotalDays
        End Get
    End Property

    Public Property WorkDay() As cCalendarDay
        Get
            Return mWorkDay
        End Get
        Set(ByVal Value As cCalendarDay)
            mWorkDay = Value
        End Set
    End Property

    Public Property EndSecond() As Int32
        Get
            Return mEndSecond
        End Get
        Set(ByVal Value As Int32)
            mEndSecond = Value
        End Set
    End Property

    Public Property EndMinute() As Int32
        Get
            Return mEndMinute
        End Get
        Set(ByVal Value As Int32)
            mEndMinute = Value
        End Set
    End Property

    Public Property EndHour() As Int32
        Get
            Return mEndHour
        End Get
        Set(ByVal Value As Int32)
            mEndHour = Value
        End Set
    End Property

    Public Property StartSecond() As Int32
        Get
            Return mStartSecond
        End Get
        Set(ByVal Value As Int32)
            mStartSecond = Value
        End Set
    End Property

    Public Property StartMinute() As Int32
        Get
            Return mStartMinute
        End Get
        Set(ByVal Value As Int32)
            mStartMinute = Value
        End Set
    End Property

    Public Property StartHour() As Int32
        Get
            Return mStartHour
        End Get
        Set(ByVal Value As Int32)
            mStartHour = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Dim pm, am, lstring As String
            ' The label keeps 24-hour numbers and only adds am or pm by whether the hour is below
            ' 12, so start 13:30 and end 17:00 give '13:30 pm - 17:00 pm'. The getter builds the
            ' label from the time fields; mName is written by the setter and saved, but not read
            ' here.
            If mStartHour < 12 Then
                am = "am"
            Else
                am = "pm"
            End If

            If mEndHour < 12 Then
                pm = "am"
            Else
                pm = "pm"
            End If
            lstring = Format(mStartHour, "00:") & Format(mStartMinute, "00 ") & am & " - " & Format(mEndHour, "00:") & Format(mEndMinute, "00 ") & pm
            Return lstring
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property

    Public Property ID() As Int64
        Get
            Return mID
        End Get
        Set(ByVal Value As Int64)
            mID = Value
        End Set
    End Property

    ''' <summary>
    ''' For Trace Support
    ''' </summary>
    Public Overrides Function ToString() As String
        ' The result is the label the Name getter builds from the start and end times.
        If Name = "" Then Name = "Time Block#" & Format(mID, "000")
        Return (Name)
    End Function

End Class
