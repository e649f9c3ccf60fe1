' Keeps a project span's ordered list of calendar days in step with the project's calendars. It
' appends days after the end, prepends days before the start, and decides for each calendar
' whether a day is a work day from holidays, the weekday no-work settings and user overrides. It
' also adds each work day to that calendar's running totals and lays the days out as pixel
' positions on the chart. UpdateCalendarDays zeroes the calendar totals first and then feeds every
' day in order to UpdateCalendarDay. That method adds to the totals and moves a shared x-pixel
' cursor, which it takes ByRef. Further helpers walk the list to count days or to find the nearest
' visible day.
Imports Dalrelia.cGlobals

Partial Public Class cProjectSpan

#Region " Declarations "

#End Region

#Region " Add Days "

    ''' <summary>
    ''' Appends pDaysToAdd days after the current last day, one calendar day apart. Returns True
    ''' when at least one day was added, and False for a zero or negative count or when an error
    ''' stops it.
    ''' </summary>
    Public Function AddDays(ByVal pProject As cDalreliaProject, ByVal pDaysToAdd As Integer) As Boolean
        Dim lNextlID As Integer
        Dim loDay As cCalendarDay
        Dim loPrevDay As cCalendarDay
        Dim lXlocPixels As Single
        Dim lPDays As Integer
        Dim lWorkDays As Integer
        Dim lbHideNoWorkDays As Boolean
        Dim lCalZID As Integer

        ' The hide-no-work-days setting and the displayed calendar index are read once here and
        ' passed to every UpdateCalendarDay call in the loop.
        lbHideNoWorkDays = mPropertiesCalendar.CalendarHideNoWorkDays
        lCalZID = pProject.DisplayedCalendarZID

        On Error GoTo L0
        If pDaysToAdd < 1 Then Exit Function
        loDay = Nothing

        ' Starts from the day at position Count - 1, the last day of the span. Each new day is
        ' dated and numbered from the day before it.
        loPrevDay = Me(mDays.Count - 1)
        ' A hidden day has zero width, so the next day starts at its start pixel. Otherwise the
        ' next day starts one day width later, e.g. start 200 and width 20 gives 220.
        If loPrevDay.Hidden(pProject.mDisplayedCalendarZID, mChartHiddenDays, lbHideNoWorkDays) Then
            lXlocPixels = loPrevDay.XStartPixels
        Else
            lXlocPixels = loPrevDay.XStartPixels + pProject.mDayWidthPixels
        End If
        Do While lPDays < pDaysToAdd
            ' SpanDays is a running sequence number, so each appended day gets the previous day's
            ' value plus one.
            lNextlID = loPrevDay.SpanDays + 1
            loDay = New cCalendarDay(pProject, Me)
            loDay.InitializeArraysForCalendars(Me)
            loDay.DayDate = loPrevDay.DayDate.AddDays(1)
            ' Sets this day's work-day flags, adds it to the calendar totals and gives it x
            ' coordinates. It also moves lXlocPixels past the day, so the next iteration starts
            ' where this one ends.
            UpdateCalendarDay(pProject, loDay, lNextlID, lXlocPixels, lbHideNoWorkDays, lCalZID)
            Me.Add(loDay)

            lPDays += 1

            If loDay.Workday(0) Then
                If lCalZID > 0 Then
                    If loDay.Workday(lCalZID) Then
                        lWorkDays += 1
                    End If
                Else
                    lWorkDays += 1
                End If
            End If
            loPrevDay = loDay

        Loop

        ' loDay is the last day created, which has the latest date, so the span end is moved out
        ' to it.
        If Not (loDay Is Nothing) Then
            If loDay.DayDate > mSpanEnd Then
                mSpanEnd = loDay.DayDate
            End If
        End If

        If lPDays > 0 Then
            AddDays = True
        End If

        loDay = Nothing
        Exit Function

L0:
        ' Any error ends the loop. Days already added stay in the span, and the function returns
        ' False.
        Debug.Print("cProjectSpan:AddDays - " & Err.Description)
        Err.Clear()

    End Function

    ''' <summary>
    ''' Adds days until pWorkDaysToAdd of them count as work days. A day counts when it is a work
    ''' day on calendar 0 and, if pCalZID is positive, also on calendar pCalZID. For example, asking
    ''' for 2 keeps adding days until two days have passed that test, so non-working days raise the
    ''' number added.
    ''' </summary>
    Public Function InsertWorkDays(pProject As cDalreliaProject, pCalZID As Integer, pWorkDaysToAdd As Integer) As Boolean
        Dim lNewDay As cCalendarDay
        Dim lNextlID As Integer
        Dim lPDays As Integer
        Dim lDays As Integer
        Dim lXlocPixels As Single
        Dim lbHideNoWorkDays As Boolean
        Dim lCalZID As Integer

        lPDays = 0
        lDays = 0

        lbHideNoWorkDays = mPropertiesCalendar.CalendarHideNoWorkDays
        lCalZID = pProject.DisplayedCalendarZID

        On Error GoTo L0
        lNewDay = Nothing
        ' Each added day is passed the same day number 1 and a pixel cursor that starts at 0. The
        ' full recalculation after the loop sets the real numbering.
        lNextlID = 1 'start with the first
        lXlocPixels = 0

        While lPDays < pWorkDaysToAdd
            lNewDay = New cCalendarDay(pProject, Me)
            lNewDay.InitializeArraysForCalendars(Me)
            ' Each new day is dated from the current mSpanStart, one day earlier.
            lNewDay.DayDate = mSpanStart.AddDays(-1)
            UpdateCalendarDay(pProject, lNewDay, lNextlID, lXlocPixels, lbHideNoWorkDays, lCalZID)
            Add(lNewDay)
            If lNewDay.Workday(0) Then
                If pCalZID > 0 Then
                    If lNewDay.Workday(pCalZID) Then
                        lPDays += 1
                    End If
                Else
                    lPDays += 1
                End If
            End If

            lDays += 1

        End While

        ' The span's days are initialised once, after all the additions rather than for each day,
        ' and then the chart's calendar picture is redrawn.
        If lDays > 0 Then
            InsertWorkDays = True
            InitializeCalendarDays(pProject)
            pProject.ProjChart.pbxCalendarRefresh()

        End If

        lNewDay = Nothing
        Exit Function

L0:
        Debug.Print("cProjectSpan:InsertWorkDays - " & Err.Description)
        Err.Clear()

    End Function

    ''' <summary>
    ''' Prepends pDaysToAdd days counting back from the span start. Iteration lDays = 0 gives start
    ''' - 1, lDays = 1 gives start - 2, and so on. From a start of the 10th, three days gives the
    ''' 9th, 8th and 7th.
    ''' </summary>
    Public Function InsertDays(pProject As cDalreliaProject, pDaysToAdd As Integer) As Boolean
        On Error GoTo L0
        Dim lNewDay As cCalendarDay
        Dim lNextlID As Integer
        Dim lDays As Integer

        lNewDay = Nothing
        lNextlID = TotalSpanDays() + 1

        While lDays < pDaysToAdd
            lNewDay = New cCalendarDay(pProject, Me)
            lNewDay.InitializeArraysForCalendars(Me)
            lNewDay.DayDate = mSpanStart.AddDays((0 - lDays - 1))
            ' Sets the work-day flags and totals for every calendar. The day's arrays are sized by
            ' the call just above, because SetWorkDayForCalendars does not grow them.
            SetWorkDayForCalendars(lNewDay)
            ' InsertDay does not add a second day for a date that is already present.
            InsertDay(lNewDay)
            lDays += 1
        End While

        ' The last day created is the earliest one, so the span start moves back to its date.
        If Not (lNewDay Is Nothing) Then
            If lNewDay.DayDate < mSpanStart Then
                mSpanStart = lNewDay.DayDate
            End If
        End If

        If lDays > 0 Then
            InsertDays = True
            InitializeCalendarDays(pProject)
        End If

        lNewDay = Nothing
        Exit Function

L0:
        Debug.Print("cProjectSpan:InsertWorkDays - " & Err.Description)
        Err.Clear()

    End Function
#End Region

#Region " Days "

    ''' <summary>
    ''' Clears the accounting values held on every day in the span.
    ''' </summary>
    Public Sub ClearAccountingValues()
        Dim loDay As cCalendarDay

        For Each loDay In mDayList
            loDay.ClearAccountingValues()
        Next

    End Sub

    ''' <summary>
    ''' Passes the cost to the day it accrues on. A null cost, or a cost with no accrual day, is
    ''' ignored.
    ''' </summary>
    Public Sub AccountingCostAdd(ByVal pAccountingCost As cAccountingCost)
        If pAccountingCost Is Nothing Then Exit Sub
        If Not (pAccountingCost.AccrualDay Is Nothing) Then
            pAccountingCost.AccrualDay.AccountingCostAdd(pAccountingCost)
        End If
    End Sub

    ''' <summary>
    ''' Works out, for one calendar, whether each day is a work day and adds hours and day counts to
    ''' that calendar's totals. The totals are only added to here and never reset. Each day's
    ''' per-calendar arrays are first grown, with their values kept, so that index CalZIndex is
    ''' valid.
    ''' </summary>
    Public Sub SetWorkDaysForCalendar(ByVal pCalendar As cCalendar)
        If pCalendar Is Nothing Then Exit Sub
        Dim lProjectDay As cCalendarDay
        Dim lCalZID As Integer

        lCalZID = pCalendar.CalZIndex

        For Each lProjectDay In mDayList
            With lProjectDay
                If .WorkDays.Length <= lCalZID Then
                    ReDim Preserve .WorkDays(lCalZID)
                End If
                If .Workday.Length <= lCalZID Then
                    ReDim Preserve .Workday(lCalZID)
                End If
                If .WorkDayOverride.Length <= lCalZID Then
                    ReDim Preserve .WorkDayOverride(lCalZID)
                End If

                ' On a holiday, StandardHoliday has already set the Workday flag, so only the
                ' hours are added here.
                If StandardHoliday(lProjectDay, pCalendar) Then
                    If .Workday(lCalZID) Then
                        pCalendar.TotalWorkHours += (.WorkTimes.MinutesWorking / conMinutesPerHour)
                    End If
                Else
                    ' On a normal weekday with an override, a day still marked as working now
                    ' agrees with the standard, so the override is dropped. A day overridden to
                    ' non-working keeps its override and adds nothing.
                    If StandardWorkDay(.DayDate, pCalendar) Then
                        If .WorkDayOverride(lCalZID) Then
                            If .Workday(lCalZID) Then
                                .WorkDayOverride(lCalZID) = False  'Didn't change from overidden setting
                                pCalendar.TotalWorkHours += (.WorkTimes.MinutesWorking / conMinutesPerHour)
                            End If
                        Else
                            .Workday(lCalZID) = True
                            pCalendar.TotalWorkHours += (.WorkTimes.MinutesWorking / conMinutesPerHour)
                        End If
                    Else
                        ' On a standard no-work weekday, an override to working keeps the override
                        ' and counts the hours. An override to non-working now matches the
                        ' standard, so the override is cleared.
                        If .WorkDayOverride(lCalZID) Then
                            If .Workday(lCalZID) Then
                                pCalendar.TotalWorkHours += (.WorkTimes.MinutesWorking / conMinutesPerHour)
                            Else
                                .WorkDayOverride(lCalZID) = False
                            End If
                        Else
                            .Workday(lCalZID) = False
                        End If
                    End If
                End If
                ' The day count is added after every branch, so a day counts whenever its final
                ' Workday flag is True.
                If .Workday(lCalZID) Then
                    pCalendar.TotalWorkDays += 1
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Applies the same work-day rules as SetWorkDaysForCalendar to a single day across all
    ''' calendars. It does not resize the day's arrays, so they must already cover every calendar
    ''' index.
    ''' </summary>
    Public Sub SetWorkDayForCalendars(pDay As cCalendarDay)

        If pDay Is Nothing Then Exit Sub
        With pDay
            Dim lCalendar As cCalendar
            Dim lCalZID As Integer
            For Each lCalendar In mCalendars.CalendarList
                lCalZID = lCalendar.CalZIndex
                If StandardHoliday(pDay, lCalendar) Then
                    If .Workday(lCalZID) Then
                        lCalendar.TotalWorkHours += (.WorkTimes.MinutesWorking / conMinutesPerHour)
                    End If
                Else
                    If StandardWorkDay(.DayDate, lCalendar) Then
                        If .WorkDayOverride(lCalZID) Then
                            If .Workday(lCalZID) Then
                                .WorkDayOverride(lCalZID) = False  'Didn't change from overidden setting
                                lCalendar.TotalWorkHours += (.WorkTimes.MinutesWorking / conMinutesPerHour)
                            End If
                        Else
                            .Workday(lCalZID) = True
                            lCalendar.TotalWorkHours += (.WorkTimes.MinutesWorking / conMinutesPerHour)
                        End If
                    Else
                        If .WorkDayOverride(lCalZID) Then
                            If .Workday(lCalZID) Then
                                lCalendar.TotalWorkHours += (.WorkTimes.MinutesWorking / conMinutesPerHour)
                            Else
                                .WorkDayOverride(lCalZID) = False
                            End If
                        Else
                            .Workday(lCalZID) = False
                        End If
                    End If
                End If
                If .Workday(lCalZID) Then
                    lCalendar.TotalWorkDays += 1
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Adds pDay unless a day with the same date is already present; in that case it returns the
    ''' existing day instead. A day with ID 0 is first given ID Count + 1.
    ''' </summary>
    Public Function InsertDay(ByVal pDay As cCalendarDay) As cCalendarDay
        Dim lPrevDay As cCalendarDay
        Dim lNewDay As cCalendarDay
        On Error GoTo L1

        lNewDay = pDay
        If lNewDay.ID = 0 Then
            lNewDay.ID = Me.Count + 1
        End If
        If Me.Count Then
            ' Looks the day up by its date. If the lookup raises error 5, the handler below treats
            ' the date as absent and jumps back to add the day.
            lPrevDay = mDays(lNewDay.DayDate)
            If Not lPrevDay Is Nothing Then
                Debug.Print("cProjectSpan:InsertDay - Day already exists: " & lPrevDay.DayDate)
                InsertDay = lPrevDay
                lNewDay = Nothing
                lPrevDay = Nothing
                ' Resets the chart's horizontal scrollbar to the current day count and to the
                ' chart start day's ID.
                mProject.ProjChart.hsBarChart.Maximum = mDays.Count
                mProject.ProjChart.hsBarChart.Value = mProject.mChartStartDay.ID
                Exit Function
            End If
        End If
L0:
        Me.Add(lNewDay)
        Return lNewDay

L1:

        ' Error 5 (invalid procedure call or argument) comes from the date lookup and sends the
        ' day to be added. Any other error returns Nothing and does not add the day.
        If Err.Number = 5 Then
            Err.Clear()
            GoTo L0
        Else
            lNewDay = Nothing
            lPrevDay = Nothing
            Debug.Print("cProjectSpan InsertDay: " & Err.Description)
            Err.Clear()
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Lays out every day from left to right, starting at pixel 1, then copies the chart start
    ''' offset and end pixel from the project's start and end days. For example, with a width of 20,
    ''' a visible day spans 1 to 21 with its centre at 11. A hidden day after it sits at 21 to 21
    ''' with no width, and the next visible day spans 21 to 41.
    ''' </summary>
    Public Sub UpdateCalendarCoordinates(ByVal pProject As cDalreliaProject, ByVal pCalZID As Integer)
        Dim loDay As cCalendarDay
        Dim lXLocPixels As Single

        On Error GoTo L0
        If mDays Is Nothing Then
            Debug.Print("Update Calendar Days (cProjectCalendar): mDays is nothing")
            Exit Sub
        End If

        lXLocPixels = 1
        ' Set before the loop because UpdateDayCoordinates reads mHalfDayWidth for each day's
        ' centre.
        mHalfDayWidth = pProject.mDayWidthPixels / 2

        For Each loDay In mDayList
            UpdateDayCoordinates(pProject, pCalZID, loDay, lXLocPixels)
        Next
        If Not pProject.mChartStartDay Is Nothing Then
            pProject.mChartStartXOffset = pProject.mChartStartDay.XStartPixels
        End If
        If Not pProject.mChartEndDay Is Nothing Then
            pProject.mChartEndXPixels = pProject.mChartEndDay.XEndPixels
        End If
        Exit Sub

L0:
        Debug.Print("cProjectSpan:UpdateCalendarCoordinates - " & Err.Description)
        Err.Clear()

    End Sub

    ''' <summary>
    ''' Visible days take one full day width and move the ByRef cursor to their end. Hidden days
    ''' collapse to a single point and leave the cursor where it is.
    ''' </summary>
    Private Sub UpdateDayCoordinates(ByVal pProject As cDalreliaProject, ByVal pCalZID As Integer, ByVal pDay As cCalendarDay, ByRef pXLocPixels As Single)
        Dim lbHideNoWorkDays As Boolean
        lbHideNoWorkDays = mPropertiesCalendar.CalendarHideNoWorkDays

        With pDay
            .XStartPixels = pXLocPixels
            If Not .Hidden(pCalZID, mChartHiddenDays, lbHideNoWorkDays) Then
                .XEndPixels = pXLocPixels + pProject.mDayWidthPixels
                .XCenterPixels = pXLocPixels + mHalfDayWidth
                .SetDayWidth(pProject.mDayWidthPixels)
                pXLocPixels = .XEndPixels
            Else
                .XEndPixels = pXLocPixels
                .XCenterPixels = pXLocPixels
                .SetDayWidth(0)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Recomputes every day after zeroing the calendar totals. The totals and the per-day running
    ''' work-day counts are then rebuilt from scratch, in list order. When a source span and both
    ''' calendar indexes are given, each day first copies its workday, override and holiday flags
    ''' from the day with the same date in the source span's calendar.
    ''' </summary>
    Public Sub UpdateCalendarDays(ByVal pProject As cDalreliaProject, Optional ByVal pFromProjSpan As cProjectSpan = Nothing, Optional ByVal pFromCalZID As Integer = -1, Optional ByVal pToCalZID As Integer = -1)
        Dim loDay As cCalendarDay
        Dim lDayID As Long
        Dim lbHideNoWorkDays As Boolean
        Dim lXlocPixels As Single
        Dim lDefaultDispCalZID As Integer
        Dim lFromDay As cCalendarDay

        lbHideNoWorkDays = mPropertiesCalendar.CalendarHideNoWorkDays
        lDefaultDispCalZID = pProject.DisplayedCalendarZID

        If mDays Is Nothing Then
            Debug.Print("Update Calendar Days (cProjectCalendar): mDays is nothing")
            Exit Sub
        End If

        lDayID = 0
        ResetTotalWorkHours()
        ResetTimeWorking()
        ResetTotalWorkDays()
        lXlocPixels = 0
        lDefaultDispCalZID = pProject.DisplayedCalendarZID

        For Each loDay In mDayList
            Try
                lDayID += 1
                ' The default value of -1 for either index turns the copy off, as does a missing
                ' source span.
                If Not (pFromProjSpan Is Nothing) And (pFromCalZID > -1) And (pToCalZID > -1) Then
                    lFromDay = Nothing
                    ' TryGetValue leaves lFromDay as Nothing when the source span has no day on
                    ' this date, so that day keeps its own flags.
                    pFromProjSpan.Days.TryGetValue(loDay.DayDate, lFromDay)
                    If Not (lFromDay Is Nothing) Then
                        loDay.Workday(pToCalZID) = lFromDay.Workday(pFromCalZID)
                        loDay.WorkDayOverride(pToCalZID) = lFromDay.WorkDayOverride(pFromCalZID)
                        loDay.Holiday(pToCalZID) = lFromDay.Holiday(pFromCalZID)
                    End If
                End If

                ' lDayID numbers the days from 1 in list order, and lXlocPixels carries the layout
                ' from one day to the next.
                UpdateCalendarDay(pProject, loDay, lDayID, lXlocPixels, lbHideNoWorkDays, lDefaultDispCalZID)

            Catch ex As Exception
                ' The Try covers one day at a time, so a failure on one day does not stop the rest
                ' from being updated.
                Debug.Print("cProjectSpan:UpdateCalendarDays - " & Err.Description)
            End Try
        Next
    End Sub

    Private Sub ResetTimeWorking()
        mCalendars.ResetTimeWorking()
    End Sub

    ''' <summary>
    ''' Sets hours, day count and time working back to zero for every calendar in one pass.
    ''' </summary>
    Private Sub ResetCalendarWorkTotals()
        Try
            For Each lCalendar As cCalendar In mCalendars.CalendarList
                lCalendar.TotalWorkHours = 0
                lCalendar.TotalWorkDays = 0
                lCalendar.TimeWorking = New TimeSpan(0)
            Next
        Catch ex As Exception
            Debug.Print("cProjectSpan.ResetCalendarWorkTotals: " & ex.Message)
        End Try
    End Sub

    Private Sub ResetTotalWorkHours()
        mCalendars.ResetTotalWorkHours()
    End Sub

    Private Sub ResetTotalWorkDays()
        mCalendars.ResetTotalWorkDays()
    End Sub

    ''' <summary>
    ''' Passes the highest calendar index (Count - 1) so that each day sizes its per-calendar arrays
    ''' to cover all calendars.
    ''' </summary>
    Public Sub InitializeArraysForCalendars()
        Dim lCalCount As Integer = mCalendars.Count - 1
        For Each day As cCalendarDay In mDayList
            day.InitializeArraysForCalendars(Me, lCalCount)
        Next
    End Sub

    Public Sub UpdateCalendarDay(ByVal pProject As cDalreliaProject, _
    ByVal pDay As cCalendarDay, _
    ByVal pNewDayID As Long, _
    ByRef pXLocPixels As Single, _
    ByVal pCalendarHideNoWorkDays As Boolean, _
    ByVal pDefaultDisplayCalendarZID As Integer)
        Dim lDayData As cCalendarDay
        Dim lCalendar As cCalendar
        Dim lCalZID As Integer

        ' The collection index is the zero-based calendar index plus one, the same offset
        ' WorkDayOverride uses. If there is no such calendar, the code falls back to mCalendar.
        ' With neither, the day is left unchanged.
        lCalendar = mCalendars(pDefaultDisplayCalendarZID + 1)
        If lCalendar Is Nothing Then lCalendar = mCalendar
        If lCalendar Is Nothing Then Exit Sub

        lDayData = pDay
        lDayData.SetProjectDatePropeties(mProject.ProjectStartDay, lCalendar)
        lDayData.InitializeArraysForCalendars(Me)
        'set workday
        For Each lCalendar In mCalendars.CalendarList
            lCalZID = lCalendar.CalZIndex

            ' VB's Or evaluates both sides, so StandardHoliday always runs and refreshes the
            ' holiday flag, name and Workday. A Holiday flag that is already set also sends the
            ' day into this branch.
            If lDayData.Holiday(lCalZID) Or StandardHoliday(pDay, lCalendar) Then
                If lDayData.Workday(lCalZID) Then
                    lCalendar.TotalWorkDays += 1
                    lCalendar.TotalWorkHours += (lDayData.WorkTimes.MinutesWorking / conMinutesPerHour)
                    lCalendar.TimeWorking += lDayData.TimeWorking(lCalZID)
                End If
            Else
                If StandardWorkDay(lDayData.DayDate, lCalendar) Then
                    If lDayData.WorkDayOverride(lCalZID) Then
                        If lDayData.Workday(lCalZID) Then
                            lDayData.WorkDayOverride(lCalZID) = False
                            lCalendar.TotalWorkDays += 1
                            lCalendar.TotalWorkHours += (lDayData.WorkTimes.MinutesWorking / conMinutesPerHour)
                            lCalendar.TimeWorking += lDayData.TimeWorking(lCalZID)
                        End If
                    Else
                        lDayData.Workday(lCalZID) = True
                        lCalendar.TotalWorkDays += 1
                        lCalendar.TotalWorkHours += (lDayData.WorkTimes.MinutesWorking / conMinutesPerHour)
                        lCalendar.TimeWorking += lDayData.TimeWorking(lCalZID)
                    End If
                Else
                    If lDayData.WorkDayOverride(lCalZID) Then
                        If lDayData.Workday(lCalZID) Then
                            lCalendar.TotalWorkDays += 1
                            lCalendar.TotalWorkHours += (lDayData.WorkTimes.MinutesWorking / conMinutesPerHour)
                            lCalendar.TimeWorking += lDayData.TimeWorking(lCalZID)
                        Else
                            lDayData.WorkDayOverride(lCalZID) = False
                        End If
                    Else
                        lDayData.Workday(lCalZID) = False
                    End If
                End If
            End If
            ' Stores the calendar's running total of work days up to and including this day. For
            ' example, if Monday to Wednesday are work days and Thursday is a non-working holiday,
            ' the stored values are 1, 2, 3 and 3.
            lDayData.WorkDays(lCalZID) = lCalendar.TotalWorkDays
            ' Only the displayed calendar sets the sequence number, the pixel layout and any
            ' widening of the span's start or end date.
            If lCalZID = pDefaultDisplayCalendarZID Then
                lDayData.SpanDays = pNewDayID
                lDayData.XStartPixels = pXLocPixels
                If Not lDayData.Hidden(lCalZID, Me.ChartHiddenDays, pCalendarHideNoWorkDays) Then
                    lDayData.XEndPixels = pXLocPixels + pProject.mDayWidthPixels
                    lDayData.XCenterPixels = pXLocPixels + pProject.mDayWidthPixelsHalf
                    lDayData.SetDayWidth(pProject.mDayWidthPixels)
                    pXLocPixels = lDayData.XEndPixels
                Else
                    lDayData.XEndPixels = pXLocPixels
                    lDayData.XCenterPixels = pXLocPixels
                    lDayData.SetDayWidth(0)
                End If
                ' The span widens to include this day's date, comparing against the date part only
                ' of SpanEnd and SpanStart.
                If lDayData.DayDate > Me.SpanEnd.Date Then
                    Me.SpanEnd = lDayData.DayDate
                ElseIf lDayData.DayDate < Me.SpanStart.Date Then
                    Me.SpanStart = lDayData.DayDate
                End If
            End If
        Next
        lDayData = Nothing

    End Sub

#End Region

#Region "Holiday collection"
    ''' <summary>
    ''' Marks each day whose date appears in the calendar's holiday collection and lies between the
    ''' span's first and last dates. The flags are only set to True here and never cleared. The
    ''' Holiday array is grown first so that it covers this calendar's index.
    ''' </summary>
    Public Sub SetHolidaysForCalendar(pCalendar As cCalendar)
        Dim lFirstDate As Date = Me.FirstDay.DayDate
        Dim lLastDate As Date = Me.Lastday.DayDate
        Dim lDay As cCalendarDay
        Dim lHoliday As cHoliday
        Dim lCal As Integer
        Dim lHolidays As colHolidays

        If pCalendar Is Nothing Then Exit Sub
        lCal = pCalendar.CalZIndex
        lHolidays = pCalendar.Holidays

        With Me
            For Each lDay In mDayList
                With lDay
                    If .Holiday.Length <= lCal Then ReDim Preserve .Holiday(lCal)
                End With
                lHoliday = lHolidays.Item(lDay.DayDate)
                If Not lHoliday Is Nothing Then
                    If ((lHoliday.HolidayDate >= lFirstDate) And (lHoliday.HolidayDate <= lLastDate)) Then
                        lDay.Holiday(lCal) = True
                    End If

                End If
            Next
        End With

    End Sub
#End Region

#Region " Work days "

    ''' <summary>
    ''' Returns True when the calendar has a holiday on the day's date. In that case it also sets
    ''' the day's Holiday flag and name and decides its Workday flag for that calendar.
    ''' </summary>
    Public Function StandardHoliday(ByVal poProjectDay As cCalendarDay, pCalendar As cCalendar) As Boolean

        'If no holidays are defined returns false

        On Error GoTo L0
        StandardHoliday = False
        If poProjectDay Is Nothing Then Exit Function
        If pCalendar Is Nothing Then Exit Function

        Dim loHoliday As cHoliday
        Dim lbMakeWorkDay As Boolean
        Dim lCalZID As Integer


        lCalZID = pCalendar.CalZIndex
        If pCalendar.Holidays Is Nothing Then Exit Function
        loHoliday = pCalendar.Holidays.Item(poProjectDay.DayDate)

        If Not (loHoliday Is Nothing) Then
            With poProjectDay
                .Holiday(lCalZID) = True
                StandardHoliday = True
                .Name = loHoliday.Name
                ' When the holiday's WorkDay is False, an override makes the day a work day.
                ' Without an override, the day is a work day unless the calendar's "Holidays"
                ' no-work entry is set.
                If Not loHoliday.WorkDay Then
                    lbMakeWorkDay = True
                    If .WorkDayOverride(lCalZID) Then
                        .Workday(lCalZID) = True
                    Else
                        If Not pCalendar.NoWorkDays("Holidays").NoWork Then 'Don't set workday if a noworkday has been designated
                            .Workday(lCalZID) = True
                        Else
                            .Workday(lCalZID) = False
                        End If
                    End If

                Else
                    ' When the holiday's WorkDay is True and there is no override, the day works
                    ' only if it is a standard weekday and "Holidays" is not marked no-work. With
                    ' an override, Workday is left unchanged.
                    If Not (.WorkDayOverride(lCalZID)) Then
                        If StandardWorkDay(poProjectDay.DayDate, pCalendar) Then
                            If Not pCalendar.NoWorkDays("Holidays").NoWork Then 'Don't set workday if a noworkday has been designated
                                .Workday(lCalZID) = True
                            Else
                                .Workday(lCalZID) = False
                            End If
                        Else
                            .Workday(lCalZID) = False
                        End If
                    End If
                End If
            End With

        End If

        Exit Function

L0:
        Debug.Print("cProjectSpan:StandardHoliday - " & Err.Description)
        Err.Clear()

        Return lbMakeWorkDay

    End Function
    ''' <summary>
    ''' Finds the standard work day from the calendar at index pCalZID + 1 and compares it with the
    ''' day's own flags for pCalZID.
    ''' </summary>
    Public Function WorkDayOverride(pCalendarDay As cCalendarDay, pCalZID As Integer) As Boolean
        Dim lStandardWorkDay As Boolean

        lStandardWorkDay = StandardWorkDay(pCalendarDay.DayDate, pCalZID + 1)
        Return WorkDayOverride(pCalendarDay.Workday(pCalZID), pCalendarDay.Holiday(pCalZID), lStandardWorkDay)
    End Function

    Public Function WorkDayOverride(pWorkday As Boolean, pHoliday As Boolean, pStandardWorkDay As Boolean) As Boolean

        ' On a holiday the result follows pWorkday. Otherwise it is pWorkday Xor pStandardWorkDay,
        ' so the expression below is True only when the two differ.
        If pHoliday Then
            If pWorkday Then
                Return True
            Else
                Return False
            End If
        Else
            If pWorkday Xor pStandardWorkDay Then
                Return True
            Else
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns False when there is no calendar at pCalID.
    ''' </summary>
    Public Function StandardWorkDay(ByVal pDate As Date, pCalID As Integer) As Boolean
        Dim lCalendar As cCalendar

        lCalendar = mCalendars(pCalID)
        If Not lCalendar Is Nothing Then
            Return StandardWorkDay(pDate, lCalendar)
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Weekday with vbSunday numbers Sunday as 1 through Saturday as 7, and each number looks up
    ''' the entry of that name in the no-work settings. A day is a work day unless its entry is
    ''' marked NoWork; a Saturday, for example, checks "Saturday". An error, such as a null
    ''' calendar, jumps to the handler and returns the default False.
    ''' </summary>
    Public Function StandardWorkDay(ByVal PDate As Date, pCalendar As cCalendar) As Boolean
        Dim lbWorkDay As Boolean = True

        On Error GoTo L0

        Select Case Weekday(PDate, vbSunday)
            Case 2
                If pCalendar.NoWorkDays("Monday").NoWork Then lbWorkDay = False
            Case 3
                If pCalendar.NoWorkDays("Tuesday").NoWork Then lbWorkDay = False
            Case 4
                If pCalendar.NoWorkDays("Wednesday").NoWork Then lbWorkDay = False
            Case 5
                If pCalendar.NoWorkDays("Thursday").NoWork Then lbWorkDay = False
            Case 6
                If pCalendar.NoWorkDays("Friday").NoWork Then lbWorkDay = False
            Case 7
                If pCalendar.NoWorkDays("Saturday").NoWork Then lbWorkDay = False
            Case 1
                If pCalendar.NoWorkDays("Sunday").NoWork Then lbWorkDay = False
        End Select

        Return lbWorkDay

L0:
        Debug.Print("cProjectSpan:StandardWorkDay - " & Err.Description)
        Err.Clear()

    End Function

    ''' <summary>
    ''' Returns the start day followed by every later day in list order up to and including the end
    ''' day. If the end day comes before the start day, only the start day is returned. If either
    ''' day is null, the collection is empty.
    ''' </summary>
    Public Function SpanDaysBetweenDays(ByVal pStartDay As cCalendarDay, ByVal pEndDay As cCalendarDay) As colDays
        Dim lDaysInSpan As New colDays
        Dim lDay As cCalendarDay
        Dim lCount As Integer
        Dim lEnd As Integer

        If Not (pStartDay Is Nothing) And Not (pEndDay Is Nothing) Then

            lDaysInSpan.Add(pStartDay)
            ' IndexOf gives -1 for a day that is not in the list. A missing end day yields only
            ' the start day, and a missing start day makes the loop begin at position 0.
            lEnd = mDayList.IndexOf(pEndDay)
            lCount = mDayList.IndexOf(pStartDay)
            If lEnd < mDayList.Count Then
                While lCount < lEnd
                    lCount += 1
                    lDay = mDayList(lCount)
                    If Not (lDay Is Nothing) Then lDaysInSpan.Add(lDay)

                End While
            End If
        End If

        Return lDaysInSpan

    End Function

    ''' <summary>
    ''' Orders the two days with cCalendarDay's own comparison operators and counts visible days
    ''' stepping forward from the earlier one. The result is negative when the start day is after
    ''' the end day, and 0 when they are equal or either is null.
    ''' </summary>
    Public Function VisibleDaysBetweenDays(ByVal pCalZID As Integer, ByVal pStartDay As cCalendarDay, ByVal pEndDay As cCalendarDay) As Integer

        Dim lDay As cCalendarDay
        Dim lCount As Integer = 0
        Dim lbSwitchOrder As Boolean = False
        Dim lLastDay As cCalendarDay
        Dim lFirstDay As cCalendarDay

        If pStartDay Is Nothing Or pEndDay Is Nothing Then Return 0
        If pStartDay < pEndDay Then
            lFirstDay = pStartDay
            lLastDay = pEndDay
        Else
            If pStartDay = pEndDay Then Return 0
            lFirstDay = pEndDay
            lLastDay = pStartDay
            lbSwitchOrder = True
        End If

        lDay = lFirstDay
        ' The earlier day is counted if it is visible, and the loop stops on reaching the later
        ' day. For example, three consecutive visible days give 2.
        While lDay < lLastDay
            If Not lDay.IsHidden Then
                lCount += 1
            End If
            lDay = NextDayFromDay(lDay)
            If lDay Is Nothing Then Exit While
        End While

        If lbSwitchOrder Then
            ' After the loop, lDay is the later day, unless the list ran out; in that case it is
            ' Nothing and no adjustment is made.
            If Not (lDay Is Nothing) Then
                If lDay.IsHidden Then
                    lCount -= 1
                End If
            End If
            Return -lCount
        Else
            If Not (lDay Is Nothing) Then
                If lDay.IsHidden Then
                    lCount -= 1
                End If
            End If
            Return lCount
        End If

    End Function

    ''' <summary>
    ''' Steps back one day at a time until a day that is not hidden is found. Returns Nothing when
    ''' no earlier visible day exists or when the start day is null.
    ''' </summary>
    Public Function PrevVisibleDayFromDay(ByVal pStartDay As cCalendarDay) As cCalendarDay

        Dim lDay As cCalendarDay
        Dim lCount As Integer = 0

        If pStartDay Is Nothing Then Exit Function
        lDay = PrevDayFromDay(pStartDay)
        While Not (lDay Is Nothing)
            If Not (lDay.IsHidden) Then
                Return lDay
            End If
            lDay = PrevDayFromDay(lDay)
            If lDay Is Nothing Then Exit While
        End While
        Return lDay

    End Function

    ''' <summary>
    ''' Steps forward one day at a time until a day that is not hidden is found. Returns Nothing
    ''' when no later visible day exists or when the start day is null.
    ''' </summary>
    Public Function NextVisibleDayFromDay(ByVal pStartDay As cCalendarDay) As cCalendarDay

        Dim lDay As cCalendarDay
        Dim lCount As Integer = 0

        If pStartDay Is Nothing Then Exit Function
        lDay = NextDayFromDay(pStartDay)
        While Not (lDay Is Nothing)
            If Not (lDay.IsHidden) Then
                Return lDay
            End If
            lDay = NextDayFromDay(lDay)
            If lDay Is Nothing Then Exit While
        End While
        Return lDay

    End Function
#End Region

End Class
