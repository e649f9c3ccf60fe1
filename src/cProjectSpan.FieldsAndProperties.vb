' Keeps a project span: a run of calendar days keyed by date, a parallel set of work days,
' per-calendar holidays, and the sizes used to draw the calendar band. Many setters and
' drawing-prep methods write shared fields on cCalendarDay, so the settings of the span last
' touched govern how every day draws. Set SpanStart and SpanEnd first, then AddDaysForCalendarSpan
' builds one day per date and records the chart's first and last days on the project. Before
' drawing, GetBrushes and SetPensAndBrushesBeforeDraw fill the shared pens, brushes and fonts that
' CalculateCalendarYCoordinates then reads to place lines and labels.
Imports System.Drawing.Drawing2D

Partial Public Class cProjectSpan

#Region " Fields "

#End Region
#Region " Properties "

    ''' <summary>
    ''' The height is clamped to 0.44 to 2.0 inches and then sets every tick-line length from it.
    ''' For example, 1.0 gives day 0.25, week 0.5, month and quarter 0.75, year 1.0; 3.0 clamps to
    ''' 2.0 and gives 0.5, 1, 1.5, 1.5, 2. The month length reads mDayLineLengthInches after the day
    ''' setter has stored the new value, so the day line must be set first.
    ''' </summary>
    Public Property CalendarHeightInches() As Single
        Get
            Return mCalendarHeightInches
        End Get
        Set(ByVal value As Single)
            If value < 0.44F Then value = 0.44F
            If value > 2.0F Then value = 2.0F
            mCalendarHeightInches = value
            ' Mirrored into the shared day field so each cCalendarDay draws with the same height.
            cCalendarDay.sCalendarHeightInches = value
            DayLineLengthInches = value / 4
            WeekLineLengthInches = value / 2
            MonthLineLengthInches = mDayLineLengthInches * 3
            QuarterLineLengthInches = MonthLineLengthInches
            YearLineLengthInches = value
        End Set
    End Property
    ''' <summary>
    ''' Makes the calendar's holiday list match the flags for one date. With no existing holiday,
    ''' one is created only when pHoliday is True. With an existing holiday, pHoliday False deletes
    ''' it and True just updates its WorkDay flag. Unlike AddHoliday and RemoveHoliday, it does not
    ''' refresh the calendar days itself.
    ''' </summary>
    Public Sub AddOrUpdateHoliday(ByVal pProject As cDalreliaProject, _
                                  ByVal pCalID As Integer, _
                                  ByVal pDate As Date, _
                                  ByVal pWorkday As Boolean, _
                                  ByVal pHoliday As Boolean)
        Dim Calendar As cCalendar = mCalendars(pCalID)
        If Calendar Is Nothing Then
            ' An unknown calendar ID shows a message box and changes nothing.
            MsgBox("Invalid Calendar ID:" & pCalID, MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim Holiday As cHoliday = Calendar.Holidays.Item(pDate)
        If Holiday Is Nothing Then
            If pHoliday Then
                Holiday = New cHoliday(pDate)
                Holiday.WorkDay = pWorkday
                Calendar.Holidays.Add(Holiday)
            End If
        Else
            If pHoliday = False Then
                Calendar.Holidays.Delete(pDate)
            Else
                Holiday.WorkDay = pWorkday
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a holiday on pDate to one calendar and then refreshes all days, so day flags follow the
    ''' new holiday. An unknown calendar ID returns quietly. Any exception from the lookup, the add
    ''' or the refresh is caught and discarded, so the caller gets no sign of failure.
    ''' </summary>
    Public Sub AddHoliday(ByVal pProject As cDalreliaProject, _
                          ByVal pCalID As Integer, _
                          ByVal pDate As Date)
        Try
            Dim Calendar As cCalendar = mCalendars(pCalID)
            If Calendar Is Nothing Then
                Exit Sub
            End If
            Dim Holiday As New cHoliday(pDate)
            Calendar.Holidays.Add(Holiday)
            'this changes the holiday settings so we must update the calendar days
            UpdateCalendarDays(pProject, Nothing, -1, -1)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the holiday on pDate from one calendar and refreshes all days. It mirrors
    ''' AddHoliday, including the quiet return for an unknown calendar and the discarded exceptions.
    ''' </summary>
    Public Sub RemoveHoliday(ByVal pProject As cDalreliaProject, _
                             ByVal pCalID As Integer, _
                             ByVal pDate As Date)

        Try
            Dim Calendar As cCalendar = mCalendars(pCalID)
            If Calendar Is Nothing Then
                Exit Sub
            End If
            Calendar.Holidays.Delete(pDate)
            'this changes the holiday settings so we must update the calendar days
            UpdateCalendarDays(pProject, Nothing, -1, -1)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each line-length setter stores its value and copies it to the matching shared cCalendarDay
    ''' field. That is how CalendarHeightInches spreads its derived lengths to all days.
    ''' </summary>
    Public Property DayLineLengthInches() As Single
        Get
            Return mDayLineLengthInches
        End Get
        Set(ByVal value As Single)
            mDayLineLengthInches = value
            cCalendarDay.sDayLineLengthInches = value
        End Set
    End Property
    Public Property WeekLineLengthInches() As Single
        Get
            Return mWeekLineLengthInches
        End Get
        Set(ByVal value As Single)
            mWeekLineLengthInches = value
            cCalendarDay.sWeekLineLengthInches = value
        End Set
    End Property
    Public Property MonthLineLengthInches() As Single
        Get
            Return mMonthLineLengthInches
        End Get
        Set(ByVal value As Single)
            mMonthLineLengthInches = value
            cCalendarDay.sMonthLineLengthInches = value
        End Set
    End Property
    Public Property QuarterLineLengthInches() As Single
        Get
            Return mQuarterLineLengthInches
        End Get
        Set(ByVal value As Single)
            mQuarterLineLengthInches = value
            cCalendarDay.sQuarterLineLengthInches = value
        End Set
    End Property

    Public Property YearLineLengthInches() As Single
        Get
            Return mYearLineLengthInches
        End Get
        Set(ByVal value As Single)
            mYearLineLengthInches = value
            cCalendarDay.sYearLineLengthInches = value
        End Set
    End Property

    ''' <summary>
    ''' The span owns this brush. Assigning a new one disposes the previous brush first, so no other
    ''' code should keep using the old instance after the swap.
    ''' </summary>
    Public Property DisplayNoWorkVerticalHatchBrush() As HatchBrush
        Get
            Return mDisplayNoWorkVerticalHatchBrush
        End Get
        Set(ByVal value As HatchBrush)
            If mDisplayNoWorkVerticalHatchBrush IsNot Nothing Then
                mDisplayNoWorkVerticalHatchBrush.Dispose()
                mDisplayNoWorkVerticalHatchBrush = Nothing
            End If
            mDisplayNoWorkVerticalHatchBrush = value
        End Set
    End Property
    ''' <summary>
    ''' Builds a copy under the same project and work-day times. Each day is cloned into the new
    ''' span and the no-work days are cloned too. Drawing sizes are copied into the backing fields
    ''' directly, which skips the setters, so the shared cCalendarDay fields are left as they are.
    ''' The copy is never the default calendar, and it records this span's ID as its source. For
    ''' example, a span named "Main" yields "Main (Copy)".
    ''' </summary>
    Public Function Clone(ByVal pProject As cDalreliaProject, _
                          ByVal pCalID As Integer) As cProjectSpan
        'need to handle all arrays as clones

        Dim ProjectSpan As New cProjectSpan(pProject, mWorkDayTimes)

        With ProjectSpan
            .mClonedFromID = mID
            .mName = mName & " (Copy)"
            Dim TempCalendarDay As cCalendarDay
            For Each TempCalendarDay In mDayList
                .Add(TempCalendarDay.Clone(pProject, ProjectSpan))
            Next TempCalendarDay
            .mTotalWorkDays = mTotalWorkDays
            .NoWorkDays = mcolNoWorkDays.Clone
            .mFirstDayOfWeek = mFirstDayOfWeek
            .mCalendarHeightInches = mCalendarHeightInches
            'lines
            .mDayLineLengthInches = mDayLineLengthInches
            .mWeekLineLengthInches = mWeekLineLengthInches
            .mMonthLineLengthInches = mMonthLineLengthInches
            .mQuarterLineLengthInches = mQuarterLineLengthInches
            .mYearLineLengthInches = mYearLineLengthInches

            .mDayWidthPixels = mDayWidthPixels
            .mSpanStart = mSpanStart
            .mSpanEnd = mSpanEnd
            .mIsDefaultCalendar = False
            .mDisplayStartDay = mDisplayStartDay
            .mChartEndDay = mChartEndDay
            ' The copy gets its own brush object, because the span disposes its brush when it
            ' replaces it.
            .mDisplayNoWorkVerticalHatchBrush = mDisplayNoWorkVerticalHatchBrush.Clone
            ' Recomputes the cloned days against the new span's settings once every field is in
            ' place.
            .UpdateCalendarDays(pProject, Nothing, -1, -1)
        End With
        Return ProjectSpan
    End Function
    Public Overrides Function ToString() As String
        ' Pads the ID to at least three digits followed by a colon: ID 7 and name "Main" give
        ' "007:Main", while ID 1234 gives "1234:Main".
        Return Format(mID, "000:") & mName
    End Function
    Public Property FirstDayOfWeek() As Integer
        Get
            Return mFirstDayOfWeek
        End Get
        Set(ByVal value As Integer)
            mFirstDayOfWeek = value
        End Set
    End Property


    ''' <summary>
    ''' Builds the day list from SpanStart through SpanEnd inclusive, one new day per date, with day
    ''' numbers counting up from 1. Before doing so it clears the work totals, hours, time working
    ''' and work-day count, so totals are always rebuilt along with the days. A span from the 1st to
    ''' the 3rd of a month gives three days numbered 1, 2 and 3. SpanStart must not be after
    ''' SpanEnd, since the method then reads the first and last entries of the day list.
    ''' </summary>
    Public Sub AddDaysForCalendarSpan(ByVal pProject As cDalreliaProject)
        Dim TempProjectCalendarDay As cCalendarDay
        Dim TempDate As Date
        Dim CurrentYPosition As Single = 0
        Dim DayCounter As Long = 0
        Dim WorkDayNumber As Long
        ' Read once before the loop so every day is set up with the same hide-no-work setting.
        Dim CheckVisibility As Boolean = mPropertiesCalendar.CalendarHideNoWorkDays
        Dim pDisplayedCalendarZID As Integer = pProject.DisplayedCalendarZID
        With pProject
            'Add a single day to the collection for each day in the SpanStart, SpanStop range
            'inclusive... no holidays have been added yet.
            'clear totals if we add a calendar span
            Me.ResetCalendarWorkTotals()
            Me.ResetTotalWorkHours()
            Me.ResetTimeWorking()
            Me.ResetTotalWorkDays()
            Dim currentXPosition As Single = 0
            WorkDayNumber = 1
            TempDate = mSpanStart
            Do Until TempDate > mSpanEnd
                DayCounter += 1
                TempProjectCalendarDay = New cCalendarDay(pProject, Me, DayCounter, TempDate, "Default")
                ' Each day is set up before it is added, so it joins the collection with its
                ' positions and visibility already worked out.
                UpdateCalendarDay(pProject, TempProjectCalendarDay, DayCounter, CurrentYPosition, CheckVisibility, pDisplayedCalendarZID)
                Add(TempProjectCalendarDay)
                TempDate = TempDate.AddDays(1)
            Loop
            ' The first and last built days become the display and chart bounds, and the same
            ' values are copied onto the project so that both agree on the drawn range.
            mDisplayStartDay = mDayList(0)
            mChartStartXPixels = mDisplayStartDay.XStartPixels
            mChartEndDay = mDayList(mDayList.Count - 1)
            'copy to project from default span
            .mChartStartDay = mDisplayStartDay
            .mChartStartXOffset = mDisplayStartDay.XStartPixels
            .mChartEndDay = mChartEndDay
            .mChartEndXPixels = .mChartEndDay.XEndPixels
        End With
        ' With its days made, a new span is ready to draw, as a loaded span is after
        ' ResetCollectionsAfterLoad.
        mCalendarLoaded = True
        InitBrushesAndPens()
    End Sub

    Public Function AddCalendar(ByVal pCalID As Integer, _
                                ByVal pCalendarName As String, _
                                ByVal pCalendarNoWorkDays As colNoWorkDays) As cCalendar
        Dim TempCalendar As New cCalendar(pCalID, pCalendarName, DefaultHolidays, pCalendarNoWorkDays)
        mCalendars.Add(TempCalendar)
        Return TempCalendar
    End Function


    ''' <summary>
    ''' Stores a day keyed by its date and returns its ID. A day already held is first removed from
    ''' both the day and work-day collections, and only the day collection gets it back. An ID of 0
    ''' takes the next number after mMaxID; any other ID raises mMaxID when larger. For example,
    ''' with mMaxID 5 a new day gets 6, and a day with ID 9 lifts mMaxID to 9.
    ''' </summary>
    Public Function Add(ByRef Value As cCalendarDay) As Integer
        Dim Day As cCalendarDay = Value
        Dim ReturnValue As Integer

        'If this key is already in the array, remove it
        If mDays.ContainsValue(Value) Then Remove(Value)

        If Day.ID = 0 Then
            mMaxID += 1
            Day.ID = mMaxID
        Else
            If mMaxID < Day.ID Then mMaxID = Day.ID
        End If
        Try
            ' A different day object with a date already present makes Add throw. The catch then
            ' returns 0 as the ID and the day is not stored.
            mDays.Add(Day.DayDate, Value)
            ' The last day added becomes the selected day.
            mSelectedDay = Value

        Catch ex As Exception
            Debug.Print("cProjectSpan:Add: " & ex.Message)
            ReturnValue = Nothing
            Return ReturnValue
        End Try
        ReturnValue = Day.ID
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Stores a day in the work-day collection by date, replacing the same day if it is already
    ''' there. No ID is assigned here; the day's current ID is returned, or 0 if adding fails.
    ''' </summary>
    Public Function AddWorkDay(ByRef Value As cCalendarDay) As Integer

        'If this key is already in the array, remove it
        If mWorkDays.ContainsValue(Value) Then mWorkDays.Remove(Value.DayDate)

        Try
            mWorkDays.Add(Value.DayDate, Value)
        Catch ex As Exception
            Debug.Print("cProjectSpan:AddWorkDay: " & ex.Message)
            Return Nothing
        End Try
        Return Value.ID
    End Function
    Public Property NeedToUpdateBrushes() As Boolean
        Get
            Return bNeedToUpdateBrushes
        End Get
        Set(ByVal value As Boolean)
            bNeedToUpdateBrushes = value
        End Set
    End Property

    ''' <summary>
    ''' Removes the day's date from both the day and the work-day collections. A date missing from
    ''' either is no error, and any exception is only logged.
    ''' </summary>
    Public Sub Remove(ByVal Value As cCalendarDay)
        Try
            mDays.Remove(Value.DayDate)
            mWorkDays.Remove(Value.DayDate)
        Catch ex As Exception
            Debug.Print("cProjectSpan:Remove: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' This is the default property, so span(i) lands here. An index from 0 to Count minus 1
    ''' returns that day and also makes it the selected day. An index outside that range returns
    ''' Nothing and leaves the selection alone.
    ''' </summary>
    Default Public ReadOnly Property ItemWithIndexOf(ByVal pIndex As Integer) As cCalendarDay
        Get
            If pIndex >= 0 And pIndex < mDayList.Count Then
                Dim Day As cCalendarDay
                Try
                    Day = mDayList.Item(pIndex)
                    mSelectedDay = Day
                Catch ex As Exception
                    Debug.Print("cProjectSpan:ItemWithIndexOf: " & ex.Message)
                    Return Nothing
                End Try
                Return Day
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Returns the day's zero-based position in the day list, or -1 from IndexOf when the day is
    ''' not in it.
    ''' </summary>
    Public ReadOnly Property IndexOfItem(ByVal pDay As cCalendarDay) As Integer
        Get
            If pDay Is Nothing Then
                Debug.Print("cProjectSpan:IndexOfItem: pDay is Nothing")
            Else
                Dim Index As Integer
                Try
                    Index = mDayList.IndexOf(pDay)
                Catch ex As Exception
                    Debug.Print("cProjectSpan:IndexOfItem: " & ex.Message)
                    Return -1
                End Try
                Return Index
            End If
            Return 0
        End Get
    End Property
    Public Property NoWorkDays() As colNoWorkDays
        Get
            Return mcolNoWorkDays
        End Get
        Set(ByVal value As colNoWorkDays)
            mcolNoWorkDays = value
        End Set
    End Property
    ''' <summary>
    ''' Checks the keyed collection for emptiness but reads from the day list, so both must hold the
    ''' same days in date order for the first entry to be the earliest date.
    ''' </summary>
    Public ReadOnly Property FirstDay() As cCalendarDay
        Get
            If mDays.Count = 0 Then
                Return Nothing
            Else
                Return mDayList.Item(0)
            End If
        End Get
    End Property
    ''' <summary>
    ''' Uses the keyed collection's count to index the day list, so it relies on the two having the
    ''' same number of entries.
    ''' </summary>
    Public ReadOnly Property Lastday() As cCalendarDay
        Get
            If mDays.Count = 0 Then
                Return Nothing
            Else
                Return mDayList.Item(mDays.Count - 1)
            End If
        End Get
    End Property
    ''' <summary>
    ''' As with FirstDay, the work-day count guards the read from the work-day list, so the two must
    ''' stay in step.
    ''' </summary>
    Public ReadOnly Property FirstWorkDay() As cCalendarDay
        Get
            If mWorkDays.Count = 0 Then
                Return Nothing
            Else
                Return mWorkDayList.Item(0)
            End If
        End Get
    End Property
    Public ReadOnly Property LastWorkDay() As cCalendarDay
        Get
            If mWorkDays.Count = 0 Then
                Return Nothing
            Else
                Return mWorkDayList.Item(mWorkDays.Count - 1)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Exposes the live sorted work-day collection rather than a copy, so changes made by callers
    ''' affect the span.
    ''' </summary>
    Public ReadOnly Property WorkDays() As SortedList(Of Date, cCalendarDay)
        Get
            Return mWorkDays
        End Get
    End Property
    ''' <summary>
    ''' Zero-based position in date order, the same as ItemWithIndexOf: Nothing past either end.
    ''' </summary>
    Public ReadOnly Property Item(ByVal pIndex As Integer) As cCalendarDay
        Get
            Return ItemWithIndexOf(pIndex)
        End Get
    End Property
    ''' <summary>
    ''' The time of day is dropped from the lookup, so any moment on a date finds that date's day. A
    ''' hit also becomes the selected day.
    ''' </summary>
    Public ReadOnly Property Item(ByVal pDate As Date) As cCalendarDay
        Get
            Dim tempcalendarday As cCalendarDay = Nothing
            If mDays.TryGetValue(pDate.Date, tempcalendarday) Then
                mSelectedDay = tempcalendarday
                Return (tempcalendarday)
            Else : Return Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property Count() As Integer
        Get
            Return (mDays.Count)
        End Get
    End Property
    Public ReadOnly Property CountWorkDays() As Integer
        Get
            Return (mWorkDays.Count)
        End Get
    End Property
    Public Property ID() As Long
        Get
            Return mID
        End Get
        Set(ByVal value As Long)
            mID = value
        End Set
    End Property
    Public Property Properties() As cProperties
        Get
            Return mProperties
        End Get
        Set(ByVal value As cProperties)
            mProperties = value
        End Set
    End Property
    Public Property PropertiesCalendar() As cPropertiesCalendar
        Get
            Return mPropertiesCalendar
        End Get
        Set(ByVal value As cPropertiesCalendar)
            mPropertiesCalendar = value
        End Set
    End Property

    ''' <summary>
    ''' Rewrites each day's holiday flag for one calendar, or for all calendars when pCalID is -1,
    ''' in which case the per-calendar arrays are reinitialised first. A day is flagged only if its
    ''' calendar has a holiday on that date and the calendar's "Holidays" no-work entry has NoWork
    ''' set. Every other day is set to False, which clears stale flags.
    ''' </summary>
    Public Sub ResetCalendarHolidays(Optional ByVal pCalID As Integer = -1)
        Dim CalendarIndex As Integer = pCalID + 1
        If pCalID = -1 Then
            InitializeArraysForCalendars()
            For Each Calendar As cCalendar In mCalendars.CalendarList
                With Calendar
                    Dim DayHolidays As colHolidays = .Holidays
                    Dim Holiday As cHoliday
                    For Each Day As cCalendarDay In mDayList
                        Holiday = DayHolidays.Item(Day.DayDate)
                        If Not Holiday Is Nothing Then
                            If .NoWorkDays("Holidays").NoWork Then
                                Day.Holiday(.CalZIndex) = True
                            Else
                                Day.Holiday(.CalZIndex) = False
                            End If
                        Else
                            Day.Holiday(.CalZIndex) = False
                        End If
                    Next Day
                    DayHolidays = Nothing
                End With
            Next Calendar
        Else
            ' The single-calendar branch looks the calendar up at pCalID plus 1. An ID of 2, for
            ' example, reads entry 3, and a missing entry leaves every day as it was.
            Dim Calendar As cCalendar = mCalendars(CalendarIndex)
            If Not Calendar Is Nothing Then
                With Calendar
                    Dim DayHolidays As colHolidays = .Holidays
                    Dim Holiday As cHoliday
                    For Each Day As cCalendarDay In mDayList
                        Holiday = DayHolidays.Item(Day.DayDate)
                        If Not Holiday Is Nothing Then
                            If .NoWorkDays("Holidays").NoWork Then
                                Day.Holiday(.CalZIndex) = True
                            Else
                                Day.Holiday(.CalZIndex) = False
                            End If
                        Else
                            Day.Holiday(.CalZIndex) = False
                        End If
                    Next Day
                    DayHolidays = Nothing
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Derives the ID from the current day count, so a span holding 30 days returns 31.
    ''' </summary>
    Public Function GetUniqueID() As Long
        Return mDays.Count + 1
    End Function
    Public Property IsDefaultCalendar() As Boolean
        Get
            Return mIsDefaultCalendar
        End Get
        Set(ByVal value As Boolean)
            mIsDefaultCalendar = value
        End Set
    End Property
    ''' <summary>
    ''' Walks from pDay by pDisplayDays visible days, backward when the count is negative. Days that
    ''' are not visible for the calendar, under the hide-no-work setting and hidden-days list, are
    ''' stepped over without being counted. For example, from a Friday with +1, when Saturday and
    ''' Sunday are not visible the walk passes both and returns Monday. Stepping past either end of
    ''' the span returns Nothing, and a count of 0 returns pDay itself.
    ''' </summary>
    Public Function DayForDisplayDaysFromDate(ByVal pCalZID As Integer, _
                                              ByVal pDay As cCalendarDay, _
                                              ByVal pDisplayDays As Integer, _
                                              Optional ByVal pHiddenDays As cHiddenDays = Nothing) As cCalendarDay
        If pDay Is Nothing Then Return Nothing
        If pDisplayDays = 0 Then Return pDay
        Dim CalendarHideNoWorkDays As Boolean = mPropertiesCalendar.CalendarHideNoWorkDays
        Dim Counter As Integer
        Dim Day As cCalendarDay = pDay
        If pDisplayDays < 0 Then
            While Counter > pDisplayDays
                Day = PrevDayFromDay(Day)
                If Day Is Nothing Then
                    Exit While
                End If
                If Day.Visible(pCalZID, CalendarHideNoWorkDays, pHiddenDays) Then Counter -= 1
            End While
        Else
            While Counter < pDisplayDays
                Day = NextDayFromDay(Day)
                If Day Is Nothing Then
                    Exit While
                End If
                If Day.Visible(pCalZID, CalendarHideNoWorkDays, pHiddenDays) Then Counter += 1
            End While
        End If
        Return Day
    End Function

#End Region
    ''' <summary>
    ''' Setting the span bounds does not rebuild the days; AddDaysForCalendarSpan reads them when
    ''' the day list is built.
    ''' </summary>
    Public Property SpanStart() As Date
        Get
            Return mSpanStart
        End Get
        Set(ByVal value As Date)
            mSpanStart = value
        End Set
    End Property
    Public Property SpanEnd() As Date
        Get
            Return mSpanEnd
        End Get
        Set(ByVal value As Date)
            mSpanEnd = value
        End Set
    End Property
    Public Property PixelsPerRow() As Single
        Get
            Return mRowHeightPixels
        End Get
        Set(ByVal value As Single)
            mRowHeightPixels = value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property
    ''' <summary>
    ''' Points the shared day pens at the project chart's line-style pens, so every day draws with
    ''' those pen objects. The no-work hatch brush is then rebuilt from the chart's hatch style and
    ''' colours, disposing the old brush first.
    ''' </summary>
    Public Sub GetBrushes(ByVal pProject As cDalreliaProject)
        With pProject.PropertiesChart
            cCalendarDay.gDayPen = .DisplayDayLineStyle.LinePen
            cCalendarDay.gWeekPen = .DisplayWeekLineStyle.LinePen
            cCalendarDay.gMonthPen = .DisplayMonthLineStyle.LinePen
            cCalendarDay.gQuarterPen = .DisplayQuarterLineStyle.LinePen
            cCalendarDay.gYearPen = .DisplayYearLineStyle.LinePen

            If mDisplayNoWorkVerticalHatchBrush IsNot Nothing Then
                mDisplayNoWorkVerticalHatchBrush.Dispose()
                mDisplayNoWorkVerticalHatchBrush = Nothing
            End If
            mDisplayNoWorkVerticalHatchBrush = New HatchBrush(.NoWorkVerticalHatchStyle, .NoWorkVerticalHatchForeColor, .NoWorkVerticalHatchBackColor)

        End With

    End Sub
    ''' <summary>
    ''' Copies the calendar's fonts and text colours into the shared day fields before drawing.
    ''' Colours are written into the existing shared brushes, which changes them for every day. When
    ''' printing, it also sets the holiday and hidden-workday brush colours and the line pen colours
    ''' from the chart properties, and makes the end-of-project pen crimson.
    ''' </summary>
    Private Sub SetPensAndBrushesBeforeDraw(ByVal pProject As cDalreliaProject)
        If sPrinting Then
            With mPropertiesCalendar
                'text fonts
                cCalendarDay.sYearFont = .CalendarTextYearFont
                cCalendarDay.sQuarterFont = .CalendarTextQuarterFont
                cCalendarDay.sMonthFont = .CalendarTextMonthFont
                cCalendarDay.sWeekFont = .CalendarTextWeekFont
                cCalendarDay.sDayFont = .CalendarTextDayFont
                cCalendarDay.sHourFont = .CalendarTextHourFont
                cCalendarDay.sMinuteFont = .CalendarTextMinuteFont
                cCalendarDay.sSecondFont = .CalendarTextSecondFont
                'text brushes
                cCalendarDay.sYearBrush.Color = .CalendarTextYearFontColor
                cCalendarDay.sQuarterBrush.Color = .CalendarTextQuarterFontColor
                cCalendarDay.sMonthBrush.Color = .CalendarTextMonthFontColor
                cCalendarDay.sWeekBrush.Color = .CalendarTextWeekFontColor
                cCalendarDay.sDayBrush.Color = .CalendarTextDayFontColor
                cCalendarDay.sHourBrush.Color = .CalendarTextHourFontColor
                cCalendarDay.sMinuteBrush.Color = .CalendarTextMinuteFontColor
                cCalendarDay.sSecondBrush.Color = .CalendarTextSecondFontColor
            End With


            With pProject.PropertiesChart
                cCalendarDay.sHolidayBrush.Color = .HolidayColor
                cCalendarDay.sHiddenWorkDayBrush.Color = .HiddenWorkDayColor
                cCalendarDay.gDayPen.Color = .DisplayDayLineStyle.LinePen.Color
                cCalendarDay.gWeekPen.Color = .DisplayWeekLineStyle.LinePen.Color
                cCalendarDay.gMonthPen.Color = .DisplayMonthLineStyle.LinePen.Color
                cCalendarDay.gQuarterPen.Color = .DisplayQuarterLineStyle.LinePen.Color
                cCalendarDay.gYearPen.Color = .DisplayYearLineStyle.LinePen.Color
            End With
            cCalendarDay.sEndOfProjectPen.Color = Color.Crimson    'Use the same brush color as drawing pen
        Else
            With mPropertiesCalendar
                'text fonts
                cCalendarDay.sYearFont = .CalendarTextYearFont
                cCalendarDay.sQuarterFont = .CalendarTextQuarterFont
                cCalendarDay.sMonthFont = .CalendarTextMonthFont
                cCalendarDay.sWeekFont = .CalendarTextWeekFont
                cCalendarDay.sDayFont = .CalendarTextDayFont
                cCalendarDay.sHourFont = .CalendarTextHourFont
                cCalendarDay.sMinuteFont = .CalendarTextMinuteFont
                cCalendarDay.sSecondFont = .CalendarTextSecondFont
                'text brushes
                cCalendarDay.sYearBrush.Color = .CalendarTextYearFontColor
                cCalendarDay.sQuarterBrush.Color = .CalendarTextQuarterFontColor
                cCalendarDay.sMonthBrush.Color = .CalendarTextMonthFontColor
                cCalendarDay.sWeekBrush.Color = .CalendarTextWeekFontColor
                cCalendarDay.sDayBrush.Color = .CalendarTextDayFontColor
                cCalendarDay.sHourBrush.Color = .CalendarTextHourFontColor
                cCalendarDay.sMinuteBrush.Color = .CalendarTextMinuteFontColor
                cCalendarDay.sSecondBrush.Color = .CalendarTextSecondFontColor
            End With
        End If
    End Sub

    ''' <summary>
    ''' Converts the inch sizes to pixels and fills the shared Y positions for each tick line and
    ''' its label. It reads the shared day, week, month, quarter and year fonts, so those must be
    ''' assigned first, as SetPensAndBrushesBeforeDraw does.
    ''' </summary>
    Private Sub CalculateCalendarYCoordinates(ByVal pYoffsetPixels As Single, _
                                              ByVal pDrawAtPageBottom As Boolean, _
                                              ByRef pProject As cDalreliaProject)
        Dim CalendarYheightPixels As Single = mCalendarHeightInches * sPixelsYPerInch
        Dim DayYheightPixels As Single = mDayLineLengthInches * sPixelsYPerInch
        Dim WeekYheightPixels As Single = mWeekLineLengthInches * sPixelsYPerInch
        Dim MonthYheightPixels As Single = mMonthLineLengthInches * sPixelsYPerInch
        Dim QuarterYheightPixels As Single = mQuarterLineLengthInches * sPixelsYPerInch
        Dim YearYheightPixels As Single = mYearLineLengthInches * sPixelsYPerInch
        cCalendarDay.sXHalfInch = sPixelsXPerInch * 0.05F
        ' Assumes 72 points per inch: at 96 pixels per inch this is about 1.33, so a 10-point day
        ' font gives a character width of about 13.3 pixels.
        cCalendarDay.sXPixelsPerPoint = sPixelsXPerInch / 72
        'calculate text height in pixels
        cCalendarDay.sDayTextCharWidth = cCalendarDay.sDayFont.Size * cCalendarDay.sXPixelsPerPoint
        cCalendarDay.sDayTextCharHeight = cCalendarDay.sDayFont.Height * cCalendarDay.sXPixelsPerPoint

        cCalendarDay.sWeekTextCharWidth = cCalendarDay.sWeekFont.Size * cCalendarDay.sXPixelsPerPoint
        cCalendarDay.sWeekTextCharHeight = cCalendarDay.sWeekFont.Height * cCalendarDay.sXPixelsPerPoint

        cCalendarDay.sMonthTextCharWidth = cCalendarDay.sMonthFont.Size * cCalendarDay.sXPixelsPerPoint
        cCalendarDay.sMonthTextCharHeight = cCalendarDay.sMonthFont.Height * cCalendarDay.sXPixelsPerPoint

        cCalendarDay.sQuarterTextCharWidth = cCalendarDay.sQuarterFont.Size * cCalendarDay.sXPixelsPerPoint
        cCalendarDay.sQuarterTextCharHeight = cCalendarDay.sQuarterFont.Height * cCalendarDay.sXPixelsPerPoint

        cCalendarDay.sYearTextCharWidth = cCalendarDay.sYearFont.Size * cCalendarDay.sXPixelsPerPoint
        cCalendarDay.sYearTextCharHeight = cCalendarDay.sYearFont.Height * cCalendarDay.sXPixelsPerPoint


        'horizontal lines
        '   IMPORTANT NOTE: these calculations anchor the days, weeks, months, and quarter labels
        'at the bottom of the appropriate horizontal lines.

        Dim calDayTextYOffsetPixels As Single
        Dim calWeekTextYOffsetPixels As Single
        Dim calMonthTextYOffsetPixels As Single
        Dim calQuarterTextYOffsetPixels As Single
        Dim calYearTextYOffsetPixels As Single
        ' When drawn at the page bottom, each line starts at pYoffsetPixels and runs down by its
        ' length. Labels are placed so their bottom meets the line end, shifted by a fixed amount
        ' minus the project's own offset. At 96 pixels per inch with a 0.25 inch day line and
        ' offset 0, the day line runs from 0 to 24 and its text starts at 24 minus the text height
        ' plus 6.72.
        If pDrawAtPageBottom Then
            calDayTextYOffsetPixels = 0.07F * sPixelsYPerInch - pProject.mCalendarDayTextYOffset * sPixelsYPerInch
            calWeekTextYOffsetPixels = 0.075F * sPixelsYPerInch - pProject.mCalendarWeekTextYOffset * sPixelsYPerInch
            calMonthTextYOffsetPixels = 0.13F * sPixelsYPerInch - pProject.mCalendarMonthTextYOffset * sPixelsYPerInch
            calQuarterTextYOffsetPixels = -pProject.mCalendarQuarterTextYOffset * sPixelsYPerInch
            calYearTextYOffsetPixels = 0.03F * sPixelsYPerInch - pProject.mCalendarYearTextYOffset * sPixelsYPerInch

            cCalendarDay.sDayLineYStartPixels = pYoffsetPixels
            cCalendarDay.sDayLineYStopPixels = pYoffsetPixels + DayYheightPixels
            cCalendarDay.sDayTextYStartPixels = cCalendarDay.sDayLineYStopPixels - cCalendarDay.sDayTextCharHeight + calDayTextYOffsetPixels
            cCalendarDay.sWeekLineYStartPixels = pYoffsetPixels
            cCalendarDay.sWeekLineYStopPixels = pYoffsetPixels + WeekYheightPixels
            cCalendarDay.sWeekTextYStartPixels = cCalendarDay.sWeekLineYStopPixels - cCalendarDay.sWeekTextCharHeight + calWeekTextYOffsetPixels
            cCalendarDay.sMonthLineYStartPixels = pYoffsetPixels
            cCalendarDay.sMonthLineYStopPixels = pYoffsetPixels + MonthYheightPixels
            cCalendarDay.sMonthTextYStartPixels = cCalendarDay.sMonthLineYStopPixels - cCalendarDay.sMonthTextCharHeight + calMonthTextYOffsetPixels
            cCalendarDay.sQuarterLineYStartPixels = pYoffsetPixels
            cCalendarDay.sQuarterLineYStopPixels = pYoffsetPixels + QuarterYheightPixels
            cCalendarDay.sQuarterTextYStartPixels = cCalendarDay.sQuarterLineYStopPixels - cCalendarDay.sQuarterTextCharHeight + calQuarterTextYOffsetPixels
            cCalendarDay.sYearLineYStartPixels = pYoffsetPixels
            cCalendarDay.sYearLineYStopPixels = pYoffsetPixels + YearYheightPixels
            cCalendarDay.sYearTextYStartPixels = cCalendarDay.sYearLineYStopPixels - cCalendarDay.sYearTextCharHeight + calYearTextYOffsetPixels
        Else
            ' Otherwise every line hangs up from the bottom edge of the band (band height plus
            ' pYoffsetPixels), and labels start at the line's top plus the offsets, with the
            ' project offset added rather than subtracted. At 96 pixels per inch, a 1 inch band, a
            ' 0.25 inch day line and zero offsets, the day line runs from 72 to 96 and its text
            ' starts at 70.08.
            calDayTextYOffsetPixels = -0.02F * sPixelsYPerInch + pProject.mCalendarDayTextYOffset * sPixelsYPerInch
            calWeekTextYOffsetPixels = -0.02F * sPixelsYPerInch + pProject.mCalendarWeekTextYOffset * sPixelsYPerInch
            calMonthTextYOffsetPixels = -0.08F * sPixelsYPerInch + pProject.mCalendarMonthTextYOffset * sPixelsYPerInch
            calQuarterTextYOffsetPixels = pProject.mCalendarQuarterTextYOffset * sPixelsYPerInch
            calYearTextYOffsetPixels = 0.02F * sPixelsYPerInch + pProject.mCalendarYearTextYOffset * sPixelsYPerInch

            cCalendarDay.sDayLineYStartPixels = CalendarYheightPixels + pYoffsetPixels - DayYheightPixels
            cCalendarDay.sDayLineYStopPixels = CalendarYheightPixels + pYoffsetPixels
            cCalendarDay.sDayTextYStartPixels = cCalendarDay.sDayLineYStartPixels + calDayTextYOffsetPixels
            cCalendarDay.sWeekLineYStartPixels = CalendarYheightPixels + pYoffsetPixels - WeekYheightPixels
            cCalendarDay.sWeekLineYStopPixels = CalendarYheightPixels + pYoffsetPixels
            cCalendarDay.sWeekTextYStartPixels = cCalendarDay.sWeekLineYStartPixels + calWeekTextYOffsetPixels
            cCalendarDay.sMonthLineYStartPixels = CalendarYheightPixels + pYoffsetPixels - MonthYheightPixels
            cCalendarDay.sMonthLineYStopPixels = CalendarYheightPixels + pYoffsetPixels
            cCalendarDay.sMonthTextYStartPixels = cCalendarDay.sMonthLineYStartPixels + calMonthTextYOffsetPixels
            cCalendarDay.sQuarterLineYStartPixels = CalendarYheightPixels + pYoffsetPixels - QuarterYheightPixels
            cCalendarDay.sQuarterLineYStopPixels = CalendarYheightPixels + pYoffsetPixels
            cCalendarDay.sQuarterTextYStartPixels = cCalendarDay.sQuarterLineYStartPixels + calQuarterTextYOffsetPixels
            cCalendarDay.sYearLineYStartPixels = CalendarYheightPixels + pYoffsetPixels - YearYheightPixels
            cCalendarDay.sYearLineYStopPixels = CalendarYheightPixels + pYoffsetPixels
            cCalendarDay.sYearTextYStartPixels = cCalendarDay.sYearLineYStartPixels + calYearTextYOffsetPixels
        End If

    End Sub
End Class
