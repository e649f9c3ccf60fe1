' Draws a project span's calendar header, the vertical day, week and month lines across the chart
' body, and cumulative accounting curves for planned, earned and actual cost. Each drawing routine
' walks the day collection by index, starting from IndexOfItem of the chart start day and
' advancing with Item(index). It stops when a day's right edge passes an X limit, when it passes
' the chart end day, or when Item returns Nothing. Draw and DrawChartDayLines set the shared
' mDraw*Lines flags and pass them to each day's own drawing method. The accounting min, max and
' running-total fields are reset by ClearChartAccountingRanges and built up in day order by
' SetAccountingChartRanges. DrawChartAccountingLines rebuilds them through
' ResetChartAccountingRanges before it scales its vertical axis.
Imports System.Drawing.Drawing2D

Partial Public Class cProjectSpan
    '------------------------11x8.5 inches Landscape page---
    'width 11*72=792 pts  Usable=Total-(2*0.125")-(8*2)=778
    'Height 8.5*72=612       8.5-2*021+7*2=601
    'pixels are 1/96 of an inch
    'printer prints 300 dots-per-inch
    'there are 72 points in 1 inch
    'the number of points is not the same as the number of pixels

    Public Sub Draw(ByVal pCalZID As Integer, ByRef pGcalendar As Graphics, _
                    ByVal pXscale As Single, _
                    ByVal pYscale As Single, ByVal pChartStartDay As cCalendarDay, _
                    ByVal pYoffset As Single, _
                    ByVal pXLimit As Single, ByRef pProject As cDalreliaProject, _
                    ByVal pZoomScale As Single, _
                    Optional ByVal pPixelsPerDay As Single = 0, _
                    Optional ByVal pDrawAtPageBottom As Boolean = False)
        'xscale is the zoom value
        'days are variable width

        Dim lMonth As Integer
        ' New Boolean(12) gives indices 0 through 12. The array goes to every Draw2 call, and its
        ' entries 0 to 11 are set back to False at each first day of a year.
        Dim lLastMonthOfYear As Boolean() = New Boolean(12) {}
        Dim lYStart As Single
        Dim lMonthStartDay As cCalendarDay
        Dim lCurrentDay As cCalendarDay
        Dim lPreviousDay As cCalendarDay
        Dim lPrevDay As cCalendarDay

        Dim lCalendarHideNoWorkDays As Boolean

        Dim lDrawCalChartYearLines As Boolean
        Dim lSeq As Boolean
        Dim lSeqDay As Boolean
        Dim lSeqWeek As Boolean
        Dim lSeqMonth As Boolean
        Dim lSeqQtr As Boolean
        Dim lSeqYear As Boolean
        Dim lCalendarDaysDrawnPerMonth As Integer

        Dim lDaysDrawn As Integer

        Dim lPreviousMonth As Integer

        Dim lYaxisCorrection As Integer
        Dim lChartStartX As Integer
        Dim lXInchDPI As Integer
        Dim lYInchDPI As Integer
        Dim lDayWidthInches As Single
        Dim lSeqDayHeightInches As Single
        Dim lXLimit As Single

        Dim lXStartPixels, lXStopPixels As Integer
        Dim lChartStartXOffset As Integer
        Dim lChartZoomWidth As Integer

        ' With no calendar loaded nothing is drawn, and the project's chart end day and end pixel
        ' keep their previous values.
        If mCalendarLoaded = False Then Exit Sub

        'recalc what we need or return 

        If pPixelsPerDay = 0 Then
            ' A caller value of 0, which is the default, means use the project's day width and
            ' also store it in mDayWidthPixels. A non-zero caller value leaves mDayWidthPixels
            ' unchanged.
            pPixelsPerDay = pProject.mDayWidthPixels
            mDayWidthPixels = pProject.mDayWidthPixels
        End If

        lChartStartXOffset = (pProject.mChartStartXOffset)
        lChartZoomWidth = pProject.mChartZoomWidth

        lCalendarHideNoWorkDays = mPropertiesCalendar.CalendarHideNoWorkDays
        lCalendarDaysDrawnPerMonth = mPropertiesCalendar.CalendarDaysDrawnPerMonth

        ' The calendar drawn is the displayed one; calendars are numbered one above the ZID.
        mCalendar = mCalendars(pCalZID + 1)
        ' If no calendar is found at index pCalZID + 1, drawing continues with the first calendar,
        ' so the ZID never stops the draw.
        If mCalendar Is Nothing Then mCalendar = mCalendars.FirstCalendar
        ' These sequential-calendar settings are read once. When lSeq is set they replace the
        ' zoom-based line choices made below.
        lSeq = mCalendar.CalendarSequential
        lSeqDay = mCalendar.CalendarSeqDay
        lSeqWeek = mCalendar.CalendarSeqWeek
        lSeqMonth = mCalendar.CalendarSeqMonth
        lSeqQtr = mCalendar.CalendarSeqQtr
        lSeqYear = mCalendar.CalendarSeqYear

        ' The device DPI turns the pixel day width into inches. For example, 24 pixels per day on
        ' a 96 DPI device gives 0.25 inch per day.
        lXInchDPI = CInt(pGcalendar.DpiX)
        lYInchDPI = CInt(pGcalendar.DpiY)

        ' The inch width is written back to the project so other code sees the width used for this
        ' pass.
        lDayWidthInches = pPixelsPerDay / lXInchDPI
        pProject.DayWidthInches = lDayWidthInches

        lChartStartX = pChartStartDay.XStartPixels

        mDisplayStartDay = pChartStartDay
        Dim PropertiesChart As cPropertiesChart = pProject.PropertiesChart
        If pZoomScale < 0.15 Or lDayWidthInches < 0.05 Then
            mDrawDayLines = False
        Else
            mDrawDayLines = True
        End If
        If pZoomScale < 0.05 Or lDayWidthInches < 0.02 Then
            mDrawWeekLines = False
        Else
            mDrawWeekLines = True
        End If
        If pZoomScale < 0.02 Or lDayWidthInches < 0.005 Then
            mDrawMonthLines = False
        Else
            mDrawMonthLines = True
        End If

        ' A sequential calendar uses its own five flags and ignores the zoom thresholds above.
        ' Other calendars take quarter and year lines from the chart properties with no threshold.
        If lSeq Then
            mDrawDayLines = lSeqDay
            mDrawWeekLines = lSeqWeek
            mDrawMonthLines = lSeqMonth
            mDrawQuarterLines = lSeqQtr
            mDrawYearLines = lSeqYear
        Else
            mDrawQuarterLines = PropertiesChart.DisplayQuarterLines
            mDrawYearLines = PropertiesChart.DisplayYearLines
        End If

        Dim lNoWorkVertHatch As Boolean = PropertiesChart.NoWorkVertHatch

        ' This is the project day width times the X scale, and it is what PixelsPerDayXScaled
        ' returns. For example, 20 pixels at scale 1.5 gives 30.
        mDayWidthPixelsXScaled = pProject.mDayWidthPixels * pXscale
        ' Despite the name, this is 0.4 inch expressed in Y pixels. With sPixelsYPerInch at 96 it
        ' is 38.4.
        lSeqDayHeightInches = 0.4 * sPixelsYPerInch

        'set point location for drawing the text with xy axis change so text is not squished
        lYStart = 0 + pYoffset

        ' pXLimit is a width measured from the chart start, so the chart start pixel is added to
        ' compare it with the days' absolute XEndPixels. A start of 1000 and a limit of 800 give
        ' 1801.
        lXLimit = pXLimit + lChartStartX + 1
        ' The Y offset is rounded to an integer once and passed to every day as the vertical
        ' correction.
        lYaxisCorrection = CInt(0 + pYoffset)

        lCurrentDay = pChartStartDay
        PropertiesChart = Nothing

        ' Pens and brushes are prepared, and each calendar's Y start and end pixels are computed
        ' once, before any day is drawn. Every Draw2 call in the loop then reuses these values.
        SetPensAndBrushesBeforeDraw(pProject)
        '================
        'Set all Calendar YStart/End pixels ONCE, to save time for all days by zid to draw 
        CalculateCalendarYCoordinates(lYaxisCorrection, pDrawAtPageBottom, pProject)

        'draw
        lPrevDay = lCurrentDay

        ' The flag starts True so the first drawn day may draw a year line even in mid-year. It is
        ' cleared after each drawn day and set again at each first day of a year, and it is always
        ' ANDed with mDrawYearLines.
        lDrawCalChartYearLines = True
        lMonthStartDay = Nothing
        lPreviousDay = Nothing

        ' Starting at 0 makes the first counted day whose MonthOfYear is non-zero open a new month
        ' span.
        lPreviousMonth = 0

        If lCurrentDay IsNot Nothing Then
            ' lDaysDrawn is an index cursor into this collection, not a count. It starts at the
            ' chart start day's position.
            lDaysDrawn = Me.IndexOfItem(lCurrentDay)
            ' The loop runs only while a whole day fits inside the limit. The first day that
            ' crosses the limit is drawn after the loop as the partial right-edge day.
            While lCurrentDay.XEndPixels <= lXLimit
                ' At each year start the per-month flags are cleared and the year line is armed
                ' again for the next drawn day.
                If lCurrentDay.IsFirstDayOfYear Then
                    For lMonth = 0 To 11
                        lLastMonthOfYear(lMonth) = False
                    Next
                    lDrawCalChartYearLines = True

                End If 'if 1st day of year

                ' Visible days are drawn and take part in month-label tracking. Hidden days go to
                ' the Else branch, where only workdays of this calendar are drawn.
                If Not lCurrentDay.Hidden(pCalZID, mChartHiddenDays, lCalendarHideNoWorkDays) Then

                    lCurrentDay.Draw2(pProject, pCalZID, pGcalendar, _
                                     pXLimit, lYStart, lXInchDPI, lYInchDPI, lSeqDayHeightInches, _
                                     pXscale, lChartStartX, pYscale, lYaxisCorrection, lChartStartXOffset, lChartZoomWidth, _
                                     mDrawYearLines And lDrawCalChartYearLines, mDrawQuarterLines, mDrawMonthLines, mDrawWeekLines, _
                                     mDrawDayLines, mDrawHourLines, mDrawMinuteLines, mDrawSecondLines, _
                                     lLastMonthOfYear, lCalendarDaysDrawnPerMonth, pZoomScale, lSeq, lSeqDay, lSeqWeek, lSeqMonth, _
                                     lSeqQtr, lSeqYear, bNeedToUpdateBrushes, pPixelsPerDay, pDrawAtPageBottom)
                    ' After any day is drawn, year lines are suppressed until the next first day
                    ' of a year.
                    lDrawCalChartYearLines = False
                    ' In a sequential calendar, days before the project start are drawn but never
                    ' open or extend a month label.
                    If Not lSeq Or Not lCurrentDay.IsBeforeProjectStart Then
                        ' A change of month flushes the label for the month just finished onto its
                        ' last counted day. The start is scaled and relative to the chart start,
                        ' but the width is not scaled. With month start at 1000, previous day at
                        ' 1600, chart start at 900 and scale 0.5, the start is 50 and the width is
                        ' 600.
                        If lCurrentDay.MonthOfYear <> lPreviousMonth And mDrawMonthLines Then
                            If lMonthStartDay IsNot Nothing Then
                                If lPreviousDay IsNot Nothing Then
                                    'draw the previous month
                                    lXStopPixels = lPreviousDay.XStartPixels - lMonthStartDay.XStartPixels
                                    lXStartPixels = CInt((lMonthStartDay.XStartPixels - lChartStartX) * pXscale)
                                    lPreviousDay.DrawMonth(pProject, pGcalendar, lXStartPixels, cCalendarDay.sMonthTextYStartPixels, cCalendarDay.sMonthTextCharWidth, lChartZoomWidth, lCalendarDaysDrawnPerMonth, lXStopPixels)
                                End If
                            End If

                            ' The current day opens the new month span and is also its latest day
                            ' so far.
                            lMonthStartDay = lCurrentDay
                            lPreviousDay = lCurrentDay

                            'Make sure we track the previous month
                            lPreviousMonth = lCurrentDay.MonthOfYear
                        Else
                            ' In the same month only the span's last-day marker moves forward.
                            lPreviousDay = lCurrentDay
                        End If 'if not first time on new month

                    End If 'if not a seq date before project start
                Else
                    ' A hidden day that is still a workday for this ZID is drawn and tracked
                    ' exactly as a visible day. Hidden non-workdays are skipped, but the cursor
                    ' and lPrevDay still advance past them.
                    If lCurrentDay.Workday(pCalZID) Then
                        lCurrentDay.Draw2(pProject, pCalZID, pGcalendar, _
                                     pXLimit, lYStart, lXInchDPI, lYInchDPI, lSeqDayHeightInches, _
                                     pXscale, lChartStartX, pYscale, lYaxisCorrection, lChartStartXOffset, lChartZoomWidth, _
                                     mDrawYearLines And lDrawCalChartYearLines, mDrawQuarterLines, mDrawMonthLines, mDrawWeekLines, _
                                     mDrawDayLines, mDrawHourLines, mDrawMinuteLines, mDrawSecondLines, _
                                     lLastMonthOfYear, lCalendarDaysDrawnPerMonth, pZoomScale, lSeq, lSeqDay, lSeqWeek, lSeqMonth, _
                                     lSeqQtr, lSeqYear, bNeedToUpdateBrushes, pPixelsPerDay, pDrawAtPageBottom)
                        lDrawCalChartYearLines = False
                        If Not lSeq Or Not lCurrentDay.IsBeforeProjectStart Then
                            If lCurrentDay.MonthOfYear <> lPreviousMonth And mDrawMonthLines Then
                                If lMonthStartDay IsNot Nothing Then
                                    If lPreviousDay IsNot Nothing Then

                                        lXStopPixels = lPreviousDay.XStartPixels - lMonthStartDay.XStartPixels
                                        lXStartPixels = CInt((lMonthStartDay.XStartPixels - lChartStartX) * pXscale)
                                        lPreviousDay.DrawMonth(pProject, pGcalendar, lXStartPixels, cCalendarDay.sMonthTextYStartPixels, cCalendarDay.sMonthTextCharWidth, lChartZoomWidth, lCalendarDaysDrawnPerMonth, lXStopPixels)

                                    End If
                                End If
                                lMonthStartDay = lCurrentDay
                                lPreviousDay = lCurrentDay
                                lPreviousMonth = lCurrentDay.MonthOfYear

                            Else
                                lPreviousDay = lCurrentDay
                            End If
                        End If
                    End If

                End If
                ' lPrevDay records the last day the loop visited, whether or not it was drawn. It
                ' becomes the chart end day below.
                lPrevDay = lCurrentDay
                lDaysDrawn = lDaysDrawn + 1
                ' Item returns Nothing past the last day of the collection, which ends the loop.
                lCurrentDay = Me.Item(lDaysDrawn)
                If lCurrentDay Is Nothing Then Exit While
            End While

            'if current day is nothing, reached end of chart. draw last day end of project line
            If lCurrentDay Is Nothing Then
                ' The loop ran out of days, so the end-of-project marker is drawn at the last day
                ' visited.
                lPrevDay.DrawEndOfProject(pGcalendar, lYStart, lXInchDPI, lSeqDayHeightInches, _
                                          pXscale, lChartStartX, pYscale, lYaxisCorrection)
            Else
                ' The loop stopped at the first day crossing the limit. That day is drawn as the
                ' right-edge day whatever its hidden state, and the month still open is then
                ' flushed.
                lCurrentDay.Draw2(pProject, pCalZID, pGcalendar, _
                                 pXLimit, lYStart, lXInchDPI, lYInchDPI, lSeqDayHeightInches, _
                                 pXscale, lChartStartX, pYscale, lYaxisCorrection, lChartStartXOffset, lChartZoomWidth, _
                                 mDrawYearLines And lDrawCalChartYearLines, mDrawQuarterLines, mDrawMonthLines, mDrawWeekLines, _
                                 mDrawDayLines, mDrawHourLines, mDrawMinuteLines, mDrawSecondLines, _
                                 lLastMonthOfYear, lCalendarDaysDrawnPerMonth, pZoomScale, lSeq, lSeqDay, lSeqWeek, lSeqMonth, _
                                 lSeqQtr, lSeqYear, bNeedToUpdateBrushes, pPixelsPerDay, pDrawAtPageBottom)

                ' The open month's label ends on lPreviousDay, the last day counted in that month
                ' before the limit.
                If lMonthStartDay IsNot Nothing Then
                    If lPreviousDay IsNot Nothing Then
                        lXStopPixels = lPreviousDay.XStartPixels - lMonthStartDay.XStartPixels
                        lXStartPixels = CInt((lMonthStartDay.XStartPixels - lChartStartX) * pXscale)
                        lPreviousDay.DrawMonth(pProject, pGcalendar, lXStartPixels, cCalendarDay.sMonthTextYStartPixels, cCalendarDay.sMonthTextCharWidth, lChartZoomWidth, lCalendarDaysDrawnPerMonth, lXStopPixels)
                    End If
                End If
                'end of drawing month. END
            End If
        End If

        ' When the loop stops at the limit, lPrevDay is the last day lying wholly inside the
        ' limit, not the partial day drawn after the loop.
        pProject.mChartEndDay = lPrevDay 'set in getchartendday
        pProject.mChartEndXPixels = lPrevDay.XEndPixels 'set by last greater than  pxlimit, plus 1

        ' The brush-update flag was passed to every Draw2 call in this pass and is cleared once
        ' the pass is done.
        bNeedToUpdateBrushes = False

    End Sub
    ''' <summary>
    ''' Each minimum starts at Single.MaxValue and each maximum at Single.MinValue, so the first day
    ''' accumulated replaces both. If no day is accumulated, they stay at these extremes.
    ''' </summary>
    Private Sub ClearChartAccountingRanges()

        'clear and set chart ranges based on days loop for charting, first day,last day

        mAccountingChartPlannedMin = Single.MaxValue
        mAccountingChartPlannedMax = Single.MinValue
        mAccountingChartEarnedMin = Single.MaxValue
        mAccountingChartEarnedMax = Single.MinValue
        mAccountingChartActualMin = Single.MaxValue
        mAccountingChartActualMax = Single.MinValue

        ' Running totals restart at zero so the cumulative values stamped on days begin at the
        ' first day accumulated after this reset.
        mAccountingChartPlannedCumTotal = 0
        mAccountingChartEarnedCumTotal = 0
        mAccountingChartActualCumTotal = 0

    End Sub
    ''' <summary>
    ''' Extends the min and max of the day's own planned, earned and actual values, adds them to the
    ''' running totals, and stores the totals on the day. It must be called in day order after
    ''' ClearChartAccountingRanges. For planned values of 100, 0 and 50, the cumulative totals are
    ''' 100, 100 and 150, the min is 0 and the max is 100.
    ''' </summary>
    Private Sub SetAccountingChartRanges(ByVal pDay As cCalendarDay)
        With pDay

            If .PlannedValue < mAccountingChartPlannedMin Then mAccountingChartPlannedMin = .PlannedValue
            If .PlannedValue > mAccountingChartPlannedMax Then mAccountingChartPlannedMax = .PlannedValue
            If .EarnedValue < mAccountingChartEarnedMin Then mAccountingChartEarnedMin = .EarnedValue
            If .EarnedValue > mAccountingChartEarnedMax Then mAccountingChartEarnedMax = .EarnedValue
            If .ActualCost < mAccountingChartActualMin Then mAccountingChartActualMin = .ActualCost
            If .ActualCost > mAccountingChartActualMax Then mAccountingChartActualMax = .ActualCost

            ' Ranges track the daily values, while the totals add them up.
            ' DrawChartAccountingLines later subtracts the daily minimum from the cumulative
            ' totals.
            mAccountingChartPlannedCumTotal = mAccountingChartPlannedCumTotal + .PlannedValue
            mAccountingChartEarnedCumTotal = mAccountingChartEarnedCumTotal + .EarnedValue
            mAccountingChartActualCumTotal = mAccountingChartActualCumTotal + .ActualCost

            ' Each day's cumulative totals include its own values. These are the values the
            ' accounting curves plot.
            .PlannedCumTotal = mAccountingChartPlannedCumTotal
            .EarnedCumTotal = mAccountingChartEarnedCumTotal
            .ActualCumTotal = mAccountingChartActualCumTotal

        End With

    End Sub
    ''' <summary>
    ''' Does the same work as SetAccountingChartRanges over every entry of mDayList in its
    ''' enumeration order, without resetting first. Any totals already held are carried forward.
    ''' </summary>
    Private Sub SetAccountingChartRangesAllDays()

        With Me

            For Each lDay In mDayList

                With lDay

                    If .PlannedValue < mAccountingChartPlannedMin Then mAccountingChartPlannedMin = .PlannedValue
                    If .PlannedValue > mAccountingChartPlannedMax Then mAccountingChartPlannedMax = .PlannedValue
                    If .EarnedValue < mAccountingChartEarnedMin Then mAccountingChartEarnedMin = .EarnedValue
                    If .EarnedValue > mAccountingChartEarnedMax Then mAccountingChartEarnedMax = .EarnedValue
                    If .ActualCost < mAccountingChartActualMin Then mAccountingChartActualMin = .ActualCost
                    If .ActualCost > mAccountingChartActualMax Then mAccountingChartActualMax = .ActualCost

                    mAccountingChartPlannedCumTotal = mAccountingChartPlannedCumTotal + .PlannedValue
                    mAccountingChartEarnedCumTotal = mAccountingChartEarnedCumTotal + .EarnedValue
                    mAccountingChartActualCumTotal = mAccountingChartActualCumTotal + .ActualCost

                    .PlannedCumTotal = mAccountingChartPlannedCumTotal
                    .EarnedCumTotal = mAccountingChartEarnedCumTotal
                    .ActualCumTotal = mAccountingChartActualCumTotal

                End With

            Next lDay

        End With

    End Sub
    '*-*
    Public Function PrintAllTotalDayCount(ByRef pGcalendar As Graphics, _
                                           ByVal pCalendarHideNoWorkDays As Boolean, _
                                           ByVal pChartHiddenDays As cHiddenDays) As Integer
        'Count days, star in right spot, skip forward counter for skipping regions etc

        Dim lCount As Integer
        ' The day-collection enumeration ignores pGcalendar. Each day is tested against calendar
        ' ZID 0 with the given hidden-day rules.
        Dim lDay As cCalendarDay

        ' With no day list, the function returns the Integer default of 0.
        If mDayList Is Nothing Then Exit Function

        lCount = 0
        For Each lDay In mDayList
            ' Only days that are not hidden in calendar ZID 0 are counted.
            If Not lDay.Hidden(0, pChartHiddenDays, pCalendarHideNoWorkDays) Then lCount += 1
        Next
        Return lCount

    End Function
    '*-*
    Public Function PrintAllDaysFromToCount(ByVal pStartDay As cCalendarDay, ByVal pStopDay As cCalendarDay, _
                                            ByVal pCalendarHideNoWorkDays As Boolean, _
                                            ByVal pChartHiddenDays As cHiddenDays) As Integer
        'Count days, start in right spot, skip forward counter for skipping regions etc

        Dim lCount As Integer
        Dim lDay As cCalendarDay

        ' Returns 0 when there is no date-keyed collection, when either bound is Nothing, or when
        ' the start date has no day.
        If mDays Is Nothing Then Exit Function

        If pStartDay Is Nothing Or pStopDay Is Nothing Then Exit Function
        ' The start day is looked up again by its date, so the walk uses this span's own day
        ' objects.
        lDay = mDays.Item(pStartDay.DayDate)
        If lDay Is Nothing Then Exit Function
        lCount = 0

        ' The walk is inclusive of the stop day and steps one calendar date at a time through
        ' Item(date). If the two weekend days of a Monday-to-Sunday range are hidden, the count is
        ' 5.
        While lDay <= pStopDay
            If Not lDay.Hidden(0, pChartHiddenDays, pCalendarHideNoWorkDays) Then lCount += 1
            lDay = Me.Item(lDay.DayDate.AddDays(1))
        End While

        Return lCount

    End Function
    '*-*
    Public Property PixelsPerDayXScaled() As Single

        Get
            ' The value is the one last stored by Draw or by the setter. The next Draw call
            ' overwrites a value set here.
            Return mDayWidthPixelsXScaled
        End Get
        Set(ByVal value As Single)
            mDayWidthPixelsXScaled = value
        End Set

    End Property
    '*-*
    'should not use the same code to draw the lines AND draw the calendar because there should be 
    'full height verticle lines stretching to all calendarids

    Public Sub DrawChartDayLines(ByVal pCalID As Integer, ByRef pGchart As Graphics, ByVal pProject As cDalreliaProject, _
                                 ByVal pChartBounds As Rectangle, _
                                 ByVal pXscale As Single, ByVal pYscale As Single, ByVal pChartStartDay As cCalendarDay, _
                                 ByVal pChartEndDay As cCalendarDay, _
                                 ByVal pYoffset As Single, ByVal pDefaultDisplayCalendarZID As Integer, _
                                 Optional ByVal pZoomScaleX As Single = 1, Optional ByVal pZoomScaleY As Single = 0, _
                                 Optional ByVal pPropertiesPrintZone As cPropertiesChart = Nothing)
        'xscale is the zoom value
        'days are variable width
        Dim lYStart As Integer
        ' Uses the same index-cursor walk as Draw, but draws full-height lines through the chart
        ' body instead of the calendar header.
        Dim lXstop As Single
        Dim lCurrentDay As cCalendarDay
        Dim lCalendarHideNoWorkDays As Boolean
        Dim lYOffset As Single
        Dim lVertLineHeight As Single
        Dim lChartStartX As Integer
        Dim lRect As Rectangle
        Dim lDrawNoWorkVerticalHatch As Boolean
        Dim lDrawDayLines As Boolean
        Dim lDrawWeekLines As Boolean
        Dim lDrawMonthLines As Boolean
        Dim lDrawQuarterLines As Boolean
        Dim lDrawYearLines As Boolean
        Dim lXScaledPosition As Single
        Dim lGraphHeightInches As Single
        Dim lPropertiesChart As cPropertiesChart

        ' A Y zoom of 0, the default, means the Y zoom equals the X zoom.
        If pZoomScaleY = 0 Then pZoomScaleY = pZoomScaleX
        lChartStartX = pChartStartDay.XStartPixels

        ' A print zone's chart properties, when given, replace the project's chart properties for
        ' every line flag and for the no-work hatch.
        If pPropertiesPrintZone Is Nothing Then
            lPropertiesChart = pProject.PropertiesChart
            lDrawDayLines = lPropertiesChart.DisplayDayLines
            lDrawWeekLines = lPropertiesChart.DisplayWeekLines
            lDrawMonthLines = lPropertiesChart.DisplayMonthLines
            lDrawQuarterLines = lPropertiesChart.DisplayQuarterLines
            lDrawYearLines = lPropertiesChart.DisplayYearLines
            lDrawNoWorkVerticalHatch = lPropertiesChart.NoWorkVertHatch
            lPropertiesChart = Nothing
        Else
            lDrawDayLines = pPropertiesPrintZone.DisplayDayLines
            lDrawWeekLines = pPropertiesPrintZone.DisplayWeekLines
            lDrawMonthLines = pPropertiesPrintZone.DisplayMonthLines
            lDrawQuarterLines = pPropertiesPrintZone.DisplayQuarterLines
            lDrawYearLines = pPropertiesPrintZone.DisplayYearLines
            lDrawNoWorkVerticalHatch = pPropertiesPrintZone.NoWorkVertHatch
        End If

        lCalendarHideNoWorkDays = mPropertiesCalendar.CalendarHideNoWorkDays

        If lDrawDayLines Then
            If pZoomScaleX < 0.4 Or (pProject.mDayWidthPixels * pZoomScaleX) < 5 Then 'dont draw lines if day is small
                mDrawDayLines = False
            Else
                mDrawDayLines = True
            End If
        Else
            mDrawDayLines = False
        End If
        If lDrawWeekLines Then
            If pZoomScaleX < 0.15 Or (pProject.mDayWidthPixels * pZoomScaleX) < 2 Then 'dont draw lines if day is small
                mDrawWeekLines = False
            Else
                mDrawWeekLines = True
            End If
        Else
            mDrawWeekLines = False
        End If
        If lDrawMonthLines Then
            If pZoomScaleX < 0.02 Or (pProject.mDayWidthPixels * pZoomScaleX) < 0.5 Then 'dont draw lines if day is small
                mDrawMonthLines = False
            Else
                mDrawMonthLines = True
            End If
        Else
            mDrawMonthLines = False
        End If

        ' Quarter and year lines follow the properties with no zoom threshold.
        mDrawQuarterLines = lDrawQuarterLines
        mDrawYearLines = lDrawYearLines

        lCurrentDay = pChartStartDay
        ' The shared line flags have already been updated before this early exit for a missing
        ' start day.
        If lCurrentDay Is Nothing Then Exit Sub

        ' The X scale is kept in mXscale, and the start position uses the scaled day width until
        ' the loop sets real positions.
        mXscale = pXscale
        lXScaledPosition = pProject.mDayWidthPixels * pXscale

        ' When printing, the lines also run through the resource graph area, whose height in
        ' inches is converted at sPixelsYPerInch. On screen, the bounds height is divided by the Y
        ' zoom, in the same way lXstop divides the width by the X zoom.
        If sPrinting Then
            lGraphHeightInches = 0
            If pProject.mDisplayResourceGraph Or pProject.mDisplayResourceSummary Then
                lGraphHeightInches = mProject.ProjChart.ResourceGraphHeightInches
            End If
            lVertLineHeight = pChartBounds.Height + (lGraphHeightInches * sPixelsYPerInch)

        Else
            lVertLineHeight = pChartBounds.Height / pZoomScaleY
        End If
        '------------use for gnatt graph as well, but gantt graph and chart are currently offset 1 pixel because of border

        lYOffset = 0 'changed to zero from 1 to  account for dot or dash not being drawn ' 1 'valuse used accounts for difference between gantt graph and line graph 1 pixel border

        ' The stop is an absolute pixel position. A width of 800 at zoom 2 with the chart starting
        ' at 1000 gives 1401.
        lXstop = pChartBounds.Width / pZoomScaleX + lChartStartX + 1

        'current position on the bitmap "W" for width
        lYStart = pChartBounds.Y

        Dim lDayIndex As Integer

        ' The index cursor advances with Item(index) exactly as in Draw.
        lDayIndex = Me.IndexOfItem(lCurrentDay)
        Try
            ' The cCalendarDay comparison operators bound the walk to the chart end day inclusive.
            While lCurrentDay <= pChartEndDay
                With lCurrentDay
                    ' The first day whose right edge passes lXstop ends the walk. Its start line
                    ' is drawn after the loop.
                    If .XEndPixels <= lXstop Then
                        ' Each position is relative to the chart start, scaled and rounded to
                        ' whole pixels. A day starting at 1200 with the chart at 1000 and scale
                        ' 0.5 sits at 100.
                        lXScaledPosition = CInt((.XStartPixels - lChartStartX) * pXscale)
                        ' The hatch covers only visible non-workdays, and only when enabled. It is
                        ' inset 1 pixel at the top and 2 pixels in total height, and it uses the
                        ' unscaled day width.
                        If Not .Hidden(pDefaultDisplayCalendarZID, mChartHiddenDays, lCalendarHideNoWorkDays) Then
                            If lDrawNoWorkVerticalHatch And Not lCurrentDay.Workday(pDefaultDisplayCalendarZID) Then
                                lRect = New Rectangle(CInt(lXScaledPosition), 1 + lYStart, CInt(pProject.mDayWidthPixels), CInt(lVertLineHeight - 2))
                                pGchart.FillRectangle(mDisplayNoWorkVerticalHatchBrush, lRect)
                            End If
                        End If
                        ' Every day within the stop gets a DrawChartDayLine call, hidden or not.
                        ' The passed flags decide which line kinds it draws.
                        .DrawChartDayLine(pGchart, lXScaledPosition, _
                                           lYStart, lVertLineHeight, _
                                           mDrawYearLines, mDrawQuarterLines, mDrawMonthLines, _
                                           mDrawWeekLines, mDrawDayLines, mDrawHourLines, mDrawMinuteLines, mDrawSecondLines, _
                                           pPropertiesPrintZone)
                    Else
                        Exit While
                    End If

                End With 'currenct day
                ' Moving past the end of the collection or past the end day leaves lCurrentDay as
                ' Nothing or beyond the end, and the code after the loop chooses its final line
                ' from that.
                lDayIndex = lDayIndex + 1
                lCurrentDay = Me.Item(lDayIndex)
                If lCurrentDay Is Nothing Then Exit While
                If lCurrentDay > pChartEndDay Then Exit While

            End While

            'reached end of chart, draw last days end of project.
            'hopefully end of project is the end of the chart this is the last day
            If lCurrentDay Is Nothing Then
                ' When the collection ran out, the end-of-project line goes at the chart end day's
                ' right edge. It is clamped to 0 and skipped when it lies beyond the visible right
                ' edge.
                lCurrentDay = pChartEndDay
                If Not lCurrentDay Is Nothing Then
                    With lCurrentDay
                        lXScaledPosition = (.XEndPixels - lChartStartX) * pXscale
                        If lXScaledPosition < 0 Then lXScaledPosition = 0
                        If lXScaledPosition < (pChartBounds.Right / pZoomScaleX) Then 'dont draw off screen
                            lCurrentDay.DrawEndOfProjectDayLine(pGchart, lXScaledPosition, lYStart, lVertLineHeight)
                        End If
                    End With
                End If
            Else
                ' Otherwise the walk stopped at a day past lXstop or past the end day, and that
                ' day's start is closed with a plain day-pen line, with the same clamping and
                ' visibility test.
                lXScaledPosition = CInt((lCurrentDay.XStartPixels - lChartStartX) * pXscale)
                If lXScaledPosition < 0 Then lXScaledPosition = 0
                If lXScaledPosition < (pChartBounds.Right / pZoomScaleX) Then 'dont draw off screen
                    pGchart.DrawLine(cCalendarDay.gDayPen, lXScaledPosition, CSng(lYStart), _
                                     lXScaledPosition, lVertLineHeight + lYStart)

                End If
            End If

            ' Brush updates are marked done only when the drawing completed without an exception.
            bNeedToUpdateBrushes = False

        Catch ex As Exception
            ' Any drawing exception is reported in a message box and not rethrown, so the caller
            ' carries on.
            MsgBox("Error: Draw Chart Day Lines - " & ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the accounting totals for an inclusive day range. It clears day values and ranges,
    ''' calls the root-band cost routine, and then accumulates each day in index order.
    ''' </summary>
    Public Sub ResetChartAccountingRanges(ByVal pChartStartDay As cCalendarDay, _
                                           ByVal pChartEndDay As cCalendarDay)

        Dim lCurrentDay As cCalendarDay

        ' If either bound is Nothing, the existing values and ranges are left untouched.
        If pChartStartDay Is Nothing Or pChartEndDay Is Nothing Then Exit Sub

        ClearAccountingValues()

        ClearChartAccountingRanges()
        mProject.Bands.AccountingCostsRootBands(Nothing)

        'reclc objcosts and rowcosts etc reset root bands
        lCurrentDay = pChartStartDay

        Dim lDayIndex As Integer

        If lCurrentDay IsNot Nothing Then
            lDayIndex = Me.IndexOfItem(lCurrentDay)
            ' Days are accumulated in collection order, so each day's cumulative totals include
            ' every earlier day in the range.
            While lCurrentDay <= pChartEndDay
                SetAccountingChartRanges(lCurrentDay)
                lDayIndex = lDayIndex + 1
                lCurrentDay = Me.Item(lDayIndex)
                If lCurrentDay Is Nothing Then Exit While
                If lCurrentDay > pChartEndDay Then Exit While
            End While
        End If


    End Sub
    ''' <summary>
    ''' Scales the cumulative accounting values so the largest cumulative range fills the chart
    ''' height. It draws value labels up the left side, then draws one segment per enabled series
    ''' for each visible day, from the previous level to that day's level.
    ''' </summary>
    Public Sub DrawChartAccountingLines(ByVal pCalZID As Integer, _
                                        ByRef pGchart As Graphics, ByVal pProject As cDalreliaProject, _
                                        ByVal pChartBounds As Rectangle, ByVal pXscale As Single, ByVal pYscale As Single, _
                                        ByVal pChartStartDay As cCalendarDay, ByVal pChartEndDay As cCalendarDay, _
                                        ByVal pYoffset As Single, _
                                        Optional ByVal pZoomScaleX As Single = 1, Optional ByVal pZoomScaleY As Single = 0, _
                                        Optional ByVal pPropertiesPrintZone As cPropertiesChart = Nothing)
        'xscale is the zoom value
        'days are variable width
        Dim lYStart As Single
        Dim lXstop As Single
        Dim lCurrentDay As cCalendarDay
        Dim lCalendarHideNoWorkDays As Boolean
        Dim lYOffset As Single
        Dim lVertLineHeight As Single
        Dim lChartStartX As Integer
        Dim lDayWidthPixelsXScaled As Single
        Dim lXScaledPosition As Single

        Dim lGraphHeightInches As Single
        Dim lYPixelPosPlanned As Integer
        Dim lYPixelPosEarned As Integer
        Dim lYPixelPosActual As Integer
        Dim lPrevYPixelPosPlanned As Integer
        Dim lPrevYPixelPosEarned As Integer
        Dim lPrevYPixelPosActual As Integer

        Dim lDrawPlanned As Boolean
        Dim lDrawEarned As Boolean
        Dim lDrawActual As Boolean

        Dim lDrawPlannedLast As Boolean
        Dim lDrawEarnedLast As Boolean
        Dim lDrawActualLast As Boolean

        Dim lPlannedLinePen As Pen
        Dim lEarnedLinePen As Pen
        Dim lActualLinePen As Pen

        Dim lStepPixels As Single
        Dim lUnitsPerDay As Single
        Dim lUnitsHeightPixels As Single
        Dim lPlannedCumHeight As Int32
        Dim lEarnedCumHeight As Int32
        Dim lActualCumHeight As Int32
        Dim lUnitsTotal As Int32
        Dim LTextBrush As SolidBrush
        Dim lFont As Font

        Dim lLoop As Single

        Dim lText As String
        Dim lSetText As Int32

        Dim lAccountingFirstValueDay As cCalendarDay
        Dim lAccountingLastValueDay As cCalendarDay

        Dim lPrevDay As cCalendarDay

        ' A Y zoom of 0 means the Y zoom equals the X zoom, as in DrawChartDayLines.
        If pZoomScaleY = 0 Then pZoomScaleY = pZoomScaleX

        lChartStartX = pChartStartDay.XStartPixels
        lCalendarHideNoWorkDays = mPropertiesCalendar.CalendarHideNoWorkDays

        lCurrentDay = pChartStartDay
        If lCurrentDay Is Nothing Then Exit Sub


        ' The band span is stored in the fields as given. The local range falls back to the whole
        ' collection when either end is missing.
        lAccountingFirstValueDay = pProject.Bands.SpanStartDay
        lAccountingLastValueDay = pProject.Bands.SpanEndDay
        mAccountingFirstValueDay = lAccountingFirstValueDay
        mAccountingLastValueDay = lAccountingLastValueDay
        If lAccountingFirstValueDay Is Nothing Or lAccountingLastValueDay Is Nothing Then
            lAccountingFirstValueDay = FirstDay
            lAccountingLastValueDay = Lastday
        End If

        ' The range is extended to the chart end so every drawn day has cumulative totals. Days
        ' between the span start and the chart start still add to the totals the first drawn day
        ' shows.
        If lAccountingLastValueDay < pChartEndDay Then lAccountingLastValueDay = pChartEndDay
        ResetChartAccountingRanges(lAccountingFirstValueDay, lAccountingLastValueDay)

        mXscale = pXscale
        lDayWidthPixelsXScaled = pProject.mDayWidthPixels * pXscale

        If MainModule.sPrinting Then
            lGraphHeightInches = 0
            If pProject.mDisplayResourceGraph Or pProject.mDisplayResourceSummary Then
                lGraphHeightInches = mProject.ProjChart.ResourceGraphHeightInches
            End If
            lVertLineHeight = pChartBounds.Height + (lGraphHeightInches * sPixelsYPerInch)

        Else
            lVertLineHeight = pChartBounds.Height / pZoomScaleY
        End If
        '------------use for gnatt graph as well, but gantt graph and chart are currently offset 1 pixel because of border

        lYOffset = 0 'changed to zero from 1 to  account for dot or dash not being drawn ' 1 'valuse used accounts for difference between gantt graph and line graph 1 pixel border

        lXstop = pChartBounds.Width / pZoomScaleX + lChartStartX + 1
        lYStart = pChartBounds.Y

        lDrawPlanned = False
        lDrawEarned = False
        lDrawActual = False
        lActualLinePen = Nothing
        lEarnedLinePen = Nothing
        lPlannedLinePen = Nothing

        ' The day before the chart start gives each curve its starting height. When there is none,
        ' the start day itself is used.
        lPrevDay = Me.PrevDayFromDay(lCurrentDay)
        If lPrevDay Is Nothing Then lPrevDay = lCurrentDay


        'figure out uint steps values based on cash charted
        mAccountingYAxisZero = CInt(lYStart + lVertLineHeight)

        ' Each vertical range is the cumulative total minus the smallest daily value. The largest
        ' of the three ranges sets the scale. With a 5000 total, a minimum of 0 and a height of
        ' 400, there are 0.08 pixels per unit, so a cumulative 2500 is drawn 200 pixels above the
        ' zero line.
        lPlannedCumHeight = CInt(mAccountingChartPlannedCumTotal - mAccountingChartPlannedMin)
        lEarnedCumHeight = CInt(mAccountingChartEarnedCumTotal - mAccountingChartEarnedMin)
        lActualCumHeight = CInt(mAccountingChartActualCumTotal - mAccountingChartActualMin)
        lUnitsTotal = lPlannedCumHeight
        lUnitsTotal = Math.Max(lUnitsTotal, lEarnedCumHeight)
        lUnitsTotal = Math.Max(lUnitsTotal, lActualCumHeight)

        ' When every range is 0 or less, the pixels-per-value scale keeps whatever value it held
        ' before.
        If lUnitsTotal > 0 Then
            'units here are money!
            mAccountingPixelsPerCostValue = lVertLineHeight / lUnitsTotal
        End If

        ' Each enabled series gets its pen and a starting Y computed the same way as its later
        ' points.
        If mPropertiesAccounting.mDrawChartAccountingPlanned Then
            lDrawPlanned = True
            lPlannedLinePen = mPropertiesAccounting.PlannedLineStyle.LinePen
            lPrevYPixelPosPlanned = CInt(mAccountingYAxisZero - ((lPrevDay.PlannedCumTotal - mAccountingChartPlannedMin) * mAccountingPixelsPerCostValue))
        End If
        If mPropertiesAccounting.mDrawChartAccountingEarned Then
            lDrawEarned = True
            lEarnedLinePen = mPropertiesAccounting.EarnedLineStyle.LinePen
            lPrevYPixelPosEarned = CInt(mAccountingYAxisZero - ((lPrevDay.EarnedCumTotal - mAccountingChartEarnedMin) * mAccountingPixelsPerCostValue))
        End If
        If mPropertiesAccounting.mDrawChartAccountingActual Then
            lDrawActual = True
            lActualLinePen = mPropertiesAccounting.ActualLineStyle.LinePen
            lPrevYPixelPosActual = CInt(mAccountingYAxisZero - ((lPrevDay.ActualCumTotal - mAccountingChartActualMin) * mAccountingPixelsPerCostValue))
        End If

        Dim lDayIndex As Integer = Me.IndexOfItem(lCurrentDay)

        lDrawPlannedLast = False
        lDrawEarnedLast = False
        lDrawActualLast = False

        ' Each segment spans the project day width rounded to whole pixels, measured from the
        ' day's scaled start position.
        Dim lDayWidth As Integer = CInt(mProject.mDayWidthPixels)
        lFont = mPropertiesAccounting.PlannedTextFont
        LTextBrush = mPropertiesAccounting.PlannedTextBrush
        lSetText = 0
        lText = lSetText.ToString("#,0")
        lUnitsHeightPixels = CInt(mProject.mRowHeightPixels)
        ' Despite the name, this is units per pixel. A total of 5000 over 400 pixels gives 12.5.
        lUnitsPerDay = CSng(lUnitsTotal / CInt(lVertLineHeight))  'single which is units per pixel
        lStepPixels = lUnitsHeightPixels * lUnitsPerDay * 2

        'starts at zero at bottom, goes up
        lStepPixels = AxisStepPixels(lUnitsTotal, CInt(lVertLineHeight))

        ' Labels run from the zero line up to the chart top, one every lStepPixels. Each label's
        ' value rises by the step times the units per pixel and is shown with thousands
        ' separators. A 40-pixel step at 12.5 units gives labels of 0, 500, 1,000 and so on.
        For lLoop = mAccountingYAxisZero To lYStart Step -lStepPixels
            pGchart.DrawString(lText, lFont, LTextBrush, lDayWidthPixelsXScaled, lLoop)
            lSetText = CInt(lSetText + (lStepPixels * lUnitsPerDay))
            lText = lSetText.ToString("#,0")
        Next lLoop

        Try

            While lCurrentDay <= pChartEndDay
                With lCurrentDay

                    ' Hidden days draw nothing and keep the previous levels, so the next visible
                    ' day's segment bridges the gap.
                    If Not .Hidden(pCalZID, mChartHiddenDays, lCalendarHideNoWorkDays) Then

                        ' The first visible day whose right edge passes the stop ends the drawing.
                        If .XEndPixels <= lXstop Then '<=
                            lXScaledPosition = CInt((.XStartPixels - lChartStartX) * pXscale)

                            If lDrawPlanned Then
                                ' A series starts only once its cumulative total is above zero, so
                                ' leading zero days draw no flat line.
                                If .PlannedCumTotal > 0 Then 'only draw after the first value found
                                    lDrawPlannedLast = True

                                    lYPixelPosPlanned = CInt(mAccountingYAxisZero - ((.PlannedCumTotal - mAccountingChartPlannedMin) * mAccountingPixelsPerCostValue))
                                    pGchart.DrawLine(lPlannedLinePen, _
                                                     lXScaledPosition, lPrevYPixelPosPlanned, _
                                                     lXScaledPosition + lDayWidth, lYPixelPosPlanned)
                                    lPrevYPixelPosPlanned = lYPixelPosPlanned
                                Else
                                    ' After a series has drawn, a cumulative total of 0 or less
                                    ' for it, with both other totals below 1, ends the whole
                                    ' method. The remaining days and series are not drawn.
                                    If lDrawPlannedLast Then 'draw one last line after the entries are all 0
                                        If .EarnedCumTotal < 1 And .ActualCumTotal < 1 Then Exit Sub
                                    End If
                                End If
                            End If
                            If lDrawEarned Then
                                If .EarnedCumTotal > 0 Then 'only draw after the first value found
                                    lDrawEarnedLast = True

                                    lYPixelPosEarned = CInt(mAccountingYAxisZero - ((.EarnedCumTotal - mAccountingChartEarnedMin) * mAccountingPixelsPerCostValue))
                                    pGchart.DrawLine(lEarnedLinePen, _
                                                     lXScaledPosition, lPrevYPixelPosEarned, _
                                                      lXScaledPosition + lDayWidth, lYPixelPosEarned)
                                    lPrevYPixelPosEarned = lYPixelPosEarned
                                Else
                                    If lDrawEarnedLast Then 'draw one last line after the entries are all 0
                                        ' Earned stops the method under the same rule, checked
                                        ' against planned and actual.
                                        If .PlannedCumTotal < 1 And .ActualCumTotal < 1 Then Exit Sub
                                    End If
                                End If
                            End If
                            If lDrawActual Then
                                If .ActualCumTotal > 0 Then 'only draw after the first value found
                                    lDrawActualLast = True

                                    lYPixelPosActual = CInt(mAccountingYAxisZero - ((.ActualCumTotal - mAccountingChartActualMin) * mAccountingPixelsPerCostValue))
                                    pGchart.DrawLine(lActualLinePen, _
                                                      lXScaledPosition, lPrevYPixelPosActual, _
                                                       lXScaledPosition + lDayWidth, lYPixelPosActual)
                                    lPrevYPixelPosActual = lYPixelPosActual
                                Else
                                    If lDrawActualLast Then 'draw one last line after the entries are all 0
                                        ' Actual stops the method under the same rule, checked
                                        ' against earned and planned.
                                        If .EarnedCumTotal < 1 And .PlannedCumTotal < 1 Then Exit Sub
                                    End If
                                End If
                            End If
                        Else
                            ' This ends only the day walk. The segments already drawn stay on the
                            ' chart.
                            Exit While
                        End If
                    End If 'if not hidden
                End With 'currenct day
                ' The index cursor advances as in the other walks and stops at the collection end
                ' or past the chart end day.
                lDayIndex = lDayIndex + 1
                lCurrentDay = Me.Item(lDayIndex)
                If lCurrentDay Is Nothing Then Exit While
                If lCurrentDay > pChartEndDay Then Exit While
            End While

        Catch ex As Exception
            ' Errors are reported with the same message text as DrawChartDayLines and are not
            ' rethrown.
            MsgBox("Error: Draw Chart Day Lines - " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class
