' Supplies chart drawing and calendar-day management for a project span: boxed cumulative planned,
' earned and actual dollar labels at the chart's start and end, vertical
' day/week/month/quarter/year grid lines with hatched non-work days, and lookups, growth and
' rebuilding of the date-keyed day collection. Drawing depends on state set elsewhere.
' UpdateDisplayDayLines must create the hatch brush and the shared cCalendarDay pens before
' DrawResourceDayLines uses them, and mPropertiesAccounting must be assigned before
' DrawAccountingLabels runs. Date lookups go through mDays, keyed by date part; ordered walks use
' mDayList and Item indexes. Scale and width changes flow through UpdateCalendarCoordinates, and
' span changes through InitializeCalendarDays, which trims, extends and renumbers days.
#Region " Imports "

Imports System.Drawing.Drawing2D

#End Region

Partial Public Class cProjectSpan

    ''' <summary>
    ''' Returns the pixel height of one axis step. The maximum value is rounded up to a round
    ''' ceiling (50, 100, 200 …), converted to pixels, and split into a step count based on how many
    ''' rows fit in the chart height. Example: height 200 and row height 20 give 10 rows, which snap
    ''' to 16 steps. A maximum of 80 gives 2.5 px per unit and a ceiling of 100, so the step is 100
    ''' * 2.5 / 16 = 15.625 px.
    ''' </summary>
    Private Function AxisStepPixels(ByVal pMaxValue As Integer, ByVal pChartHeightPixels As Integer) As Single

        Dim lAdjust As Single
        Dim lNumSteps As Integer
        Dim lNumDownSteps As Integer
        Dim lStartValue As Integer
        Dim lStepPixels As Single

        ' A maximum of zero or below would divide by zero in the next line, so a 1-pixel step is
        ' returned instead.
        If pMaxValue < 1 Then
            AxisStepPixels = 1
            Exit Function
        End If
        lAdjust = pChartHeightPixels / pMaxValue
        ' Assigning the Double quotient to an Integer rounds it to the nearest whole row count.
        lNumSteps = pChartHeightPixels / mProject.mRowHeightPixels
        lNumDownSteps = lNumSteps
        ' Row counts snap up to a fixed set of step counts. Fewer than one row becomes a single
        ' step, and 500 or more rows keep the raw count.
        If lNumDownSteps < 1 Then
            lNumSteps = 1
        ElseIf lNumDownSteps < 5 Then
            lNumSteps = 6
        ElseIf lNumDownSteps < 10 Then
            lNumSteps = 10
        ElseIf lNumDownSteps < 15 Then
            lNumSteps = 16
        ElseIf lNumDownSteps < 20 Then
            lNumSteps = 20
        ElseIf lNumDownSteps < 25 Then
            lNumSteps = 25
        ElseIf lNumDownSteps < 40 Then
            lNumSteps = 40
        ElseIf lNumDownSteps < 50 Then
            lNumSteps = 50
        ElseIf lNumDownSteps < 100 Then
            lNumSteps = 100
        ElseIf lNumDownSteps < 125 Then
            lNumSteps = 125
        ElseIf lNumDownSteps < 150 Then
            lNumSteps = 150
        ElseIf lNumDownSteps < 200 Then
            lNumSteps = 200
        ElseIf lNumDownSteps < 250 Then
            lNumSteps = 250
        ElseIf lNumDownSteps < 300 Then
            lNumSteps = 300
        ElseIf lNumDownSteps < 400 Then
            lNumSteps = 400
        ElseIf lNumDownSteps < 500 Then
            lNumSteps = 500
        End If
        ' The ceiling is the smallest listed round number not below the maximum. Anything above
        ' one billion uses ten billion, a Long literal that would not fit an Integer.
        lStartValue = pMaxValue
        If lStartValue <= 50 Then
            lStepPixels = (50 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 100 Then
            lStepPixels = (100 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 200 Then
            lStepPixels = (200 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 250 Then
            lStepPixels = (250 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 300 Then
            lStepPixels = (300 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 400 Then
            lStepPixels = (400 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 500 Then
            lStepPixels = (500 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 750 Then
            lStepPixels = (750 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 1000 Then
            lStepPixels = (1000 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 2000 Then
            lStepPixels = (2000 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 2500 Then
            lStepPixels = (2500 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 3000 Then
            lStepPixels = (3000 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 4000 Then
            lStepPixels = (4000 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 5000 Then
            lStepPixels = (5000 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 10000 Then
            lStepPixels = (10000 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 100000 Then
            lStepPixels = (100000 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 1000000 Then
            lStepPixels = (1000000 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 10000000 Then
            lStepPixels = (10000000 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 100000000 Then
            lStepPixels = (100000000 * lAdjust) / lNumSteps
        ElseIf lStartValue <= 1000000000 Then
            lStepPixels = (1000000000 * lAdjust) / lNumSteps
        Else
            lStepPixels = (10000000000 * lAdjust) / lNumSteps
        End If
        AxisStepPixels = lStepPixels

    End Function

    ''' <summary>
    ''' Draws two stacks of white, black-bordered labels with cumulative planned, earned and actual
    ''' dollars, one stack for the chart's first day and one for its last. A series appears only
    ''' when its mDrawChartAccounting flag is on. A disabled series gets a zero size, so it takes no
    ''' room in either stack.
    ''' </summary>
    Public Sub DrawAccountingLabels(ByVal pgChart As Graphics, ByVal pXOffset As Integer, ByVal pYOffset As Integer, ByVal pXScale As Single, ByVal pYScale As Single, ByVal pChartStartDay As cCalendarDay, ByVal pChartEndDay As cCalendarDay, Optional ByVal pChartStartY As Integer = 0)

        Dim lPrintPlannedRect As RectangleF
        Dim lPrintEarnedRect As RectangleF
        Dim lPrintActualRect As RectangleF
        Dim lPrintPlannedText As String
        Dim lPrintEarnedText As String
        Dim lPrintActualText As String
        Dim lPrintPlannedBrush As SolidBrush
        Dim lPrintEarnedBrush As SolidBrush
        Dim lPrintActualBrush As SolidBrush
        Dim lPrintPlannedFont As Font
        Dim lPrintEarnedFont As Font
        Dim lPrintActualFont As Font
        Dim lPrintPlannedPoint As PointF
        Dim lPrintEarnedPoint As PointF
        Dim lPrintActualPoint As PointF
        Dim lPrintPlannedSize As SizeF
        Dim lPrintEarnedSize As SizeF
        Dim lPrintActualSize As SizeF
        Dim lStartCumTotal As Double
        Dim lPrintCumTotal As Integer
        Dim lPrintEarnedCumTotal As Integer
        Dim lPrintActualCumTotal As Integer
        Dim lPrintLabelSpacing As Integer
        Dim lPrintFirstX As Integer
        Dim lPrintX As Integer
        Dim lPrintY As Integer
        Dim lPrintActualY As Integer

        lPrintPlannedFont = mPropertiesAccounting.PlannedTextFont
        lPrintPlannedBrush = mPropertiesAccounting.PlannedTextBrush
        lPrintPlannedText = ""

        lPrintEarnedText = ""
        lPrintEarnedFont = mPropertiesAccounting.EarnedTextFont
        lPrintEarnedBrush = mPropertiesAccounting.EarnedTextBrush

        lPrintActualText = ""
        lPrintActualFont = mPropertiesAccounting.ActualTextFont
        lPrintActualBrush = mPropertiesAccounting.ActualTextBrush

        ' Totals get thousands separators and are left-padded to 15 characters. The prefixes are
        ' padded to equal length, so the amounts line up across the three labels.
        If mPropertiesAccounting.mDrawChartAccountingPlanned Then
            lStartCumTotal = pChartStartDay.PlannedCumTotal
            lPrintPlannedText = lStartCumTotal.ToString("#,0")
            lPrintPlannedText = lPrintPlannedText.PadLeft(15, " "c)
            lPrintPlannedText = "Planned: $" + lPrintPlannedText
            lPrintPlannedSize = pgChart.MeasureString(lPrintPlannedText, lPrintPlannedFont)
        Else
            lPrintPlannedSize = New Size(0, 0)
        End If
        If mPropertiesAccounting.mDrawChartAccountingEarned Then
            lStartCumTotal = pChartStartDay.EarnedCumTotal
            lPrintEarnedText = lStartCumTotal.ToString("#,0")
            lPrintEarnedText = lPrintEarnedText.PadLeft(15, " "c)
            lPrintEarnedText = "Earned:  $" + lPrintEarnedText
            lPrintEarnedSize = pgChart.MeasureString(lPrintEarnedText, lPrintEarnedFont)
        Else
            lPrintEarnedSize = New Size(0, 0)
        End If
        If mPropertiesAccounting.mDrawChartAccountingActual Then
            lStartCumTotal = pChartStartDay.ActualCumTotal
            lPrintActualText = lStartCumTotal.ToString("#,0")
            lPrintActualText = lPrintActualText.PadLeft(15, " "c)
            lPrintActualText = "Actual:  $" + lPrintActualText
            lPrintActualSize = pgChart.MeasureString(lPrintActualText, lPrintActualFont)
        Else
            lPrintActualSize = New Size(0, 0)
        End If
        ' The start stack sits at the first day's right edge, with pXOffset removed and pXScale
        ' applied. Its top is raised by the summed label heights, so the lowest label ends on the
        ' mAccountingYAxisZero line.
        lPrintFirstX = CInt((pChartStartDay.XEndPixels - pXOffset) * pXScale)
        lPrintY = CInt(mAccountingYAxisZero - lPrintPlannedSize.Height - lPrintEarnedSize.Height - lPrintActualSize.Height)

        If mPropertiesAccounting.mDrawChartAccountingPlanned Then
            lPrintPlannedPoint = New PointF(lPrintFirstX, lPrintY)
            lPrintPlannedRect = New RectangleF(lPrintPlannedPoint, lPrintPlannedSize)
            pgChart.FillRectangle(Brushes.White, lPrintPlannedRect)
            ' The border is built from an integer Rectangle, so its edges are rounded from the
            ' float fill rectangle.
            pgChart.DrawRectangle(Pens.Black, New Rectangle(lPrintPlannedPoint.X, lPrintPlannedPoint.Y, lPrintPlannedSize.Width, lPrintPlannedSize.Height))
            pgChart.DrawString(lPrintPlannedText, lPrintPlannedFont, lPrintPlannedBrush, lPrintPlannedRect)
        End If

        ' Each label goes below the previous one; a disabled series adds zero height.
        lPrintY = CInt(lPrintY + lPrintPlannedSize.Height)
        If mPropertiesAccounting.mDrawChartAccountingEarned Then
            lPrintEarnedPoint = New PointF(lPrintFirstX, lPrintY)
            lPrintEarnedRect = New RectangleF(lPrintEarnedPoint, lPrintEarnedSize)
            pgChart.FillRectangle(Brushes.White, lPrintEarnedRect)
            pgChart.DrawRectangle(Pens.Black, New Rectangle(lPrintEarnedPoint.X, lPrintEarnedPoint.Y, lPrintEarnedSize.Width, lPrintEarnedSize.Height))
            pgChart.DrawString(lPrintEarnedText, lPrintEarnedFont, lPrintEarnedBrush, lPrintEarnedRect)
        End If

        If mPropertiesAccounting.mDrawChartAccountingActual Then
            lPrintActualY = CInt(lPrintY + lPrintEarnedSize.Height)
            lPrintActualPoint = New PointF(lPrintFirstX, lPrintActualY)
            lPrintActualRect = New RectangleF(lPrintActualPoint, lPrintActualSize)
            pgChart.FillRectangle(Brushes.White, lPrintActualRect)
            pgChart.DrawRectangle(Pens.Black, New Rectangle(lPrintActualPoint.X, lPrintActualPoint.Y, lPrintActualSize.Width, lPrintActualSize.Height))
            pgChart.DrawString(lPrintActualText, lPrintActualFont, lPrintActualBrush, lPrintActualRect)
        End If

        ' first do last value day end point
        If mPropertiesAccounting.mDrawChartAccountingPlanned Then
            ' When the end day's total is zero and the end day lies after mAccountingLastValueDay,
            ' the stored chart total is shown instead. A zero on or before that day, or with no
            ' last value day set, prints as zero. Holding the total in an Integer rounds away
            ' fractional dollars.
            lPrintCumTotal = pChartEndDay.PlannedCumTotal
            If lPrintCumTotal = 0 Then
                If Not mAccountingLastValueDay Is Nothing Then
                    If pChartEndDay > mAccountingLastValueDay Then
                        lPrintCumTotal = mAccountingChartPlannedCumTotal
                    End If
                End If
            End If
            lPrintPlannedText = lPrintCumTotal.ToString("#,0")
            lPrintPlannedText = lPrintPlannedText.PadLeft(15, " "c)
            lPrintPlannedText = "Planned: $" + lPrintPlannedText
            lPrintPlannedSize = pgChart.MeasureString(lPrintPlannedText, lPrintPlannedFont)
        Else
            lPrintPlannedSize = New Size(0, 0)
        End If
        If mPropertiesAccounting.mDrawChartAccountingEarned Then
            lPrintEarnedCumTotal = pChartEndDay.EarnedCumTotal
            If lPrintEarnedCumTotal = 0 Then
                If Not mAccountingLastValueDay Is Nothing Then
                    If pChartEndDay > mAccountingLastValueDay Then
                        lPrintEarnedCumTotal = mAccountingChartEarnedCumTotal
                    End If
                End If
            End If
            lPrintEarnedText = lPrintEarnedCumTotal.ToString("#,0")
            lPrintEarnedText = lPrintEarnedText.PadLeft(15, " "c)
            lPrintEarnedText = "Earned:  $" + lPrintEarnedText
            lPrintEarnedSize = pgChart.MeasureString(lPrintEarnedText, lPrintEarnedFont)
        Else
            lPrintEarnedSize = New Size(0, 0)
        End If
        If mPropertiesAccounting.mDrawChartAccountingActual Then
            lPrintActualCumTotal = pChartEndDay.ActualCumTotal
            If lPrintActualCumTotal = 0 Then
                If Not mAccountingLastValueDay Is Nothing Then
                    If pChartEndDay > mAccountingLastValueDay Then
                        lPrintActualCumTotal = mAccountingChartActualCumTotal
                    End If
                End If
            End If
            lPrintActualText = lPrintActualCumTotal.ToString("#,0")
            lPrintActualText = lPrintActualText.PadLeft(15, " "c)
            lPrintActualText = "Actual:  $" + lPrintActualText
            lPrintActualSize = pgChart.MeasureString(lPrintActualText, lPrintActualFont)
        Else
            lPrintActualSize = New Size(0, 0)
        End If

        ' The end stack is right-aligned on the widest label, so every label starts at the same X
        ' and the widest one ends at the last day's left edge less pXOffset.
        lPrintLabelSpacing = CInt(System.Math.Max(lPrintPlannedSize.Width, lPrintEarnedSize.Width))
        lPrintLabelSpacing = CInt(System.Math.Max(lPrintLabelSpacing, lPrintActualSize.Width))
        lPrintX = pChartEndDay.XStartPixels - pXOffset - lPrintLabelSpacing
        ' When printing, the stack hangs two pixels below pChartStartY; on screen, two pixels
        ' below pYOffset.
        If sPrinting Then
            lPrintY = pChartStartY + 2
        Else
            lPrintY = pYOffset + 2
        End If
        If mPropertiesAccounting.mDrawChartAccountingPlanned Then
            lPrintPlannedPoint = New PointF(lPrintX, lPrintY)
            lPrintPlannedRect = New RectangleF(lPrintPlannedPoint, lPrintPlannedSize)
            pgChart.FillRectangle(Brushes.White, lPrintPlannedRect)
            pgChart.DrawRectangle(Pens.Black, New Rectangle(lPrintPlannedPoint.X, lPrintPlannedPoint.Y, lPrintPlannedSize.Width, lPrintPlannedSize.Height))
            pgChart.DrawString(lPrintPlannedText, lPrintPlannedFont, lPrintPlannedBrush, lPrintPlannedRect)
        End If

        lPrintY = CInt(lPrintY + lPrintPlannedSize.Height)
        If mPropertiesAccounting.mDrawChartAccountingEarned Then
            lPrintEarnedPoint = New PointF(lPrintX, lPrintY)
            lPrintEarnedRect = New RectangleF(lPrintEarnedPoint, lPrintEarnedSize)
            pgChart.FillRectangle(Brushes.White, lPrintEarnedRect)
            pgChart.DrawRectangle(Pens.Black, New Rectangle(lPrintEarnedPoint.X, lPrintEarnedPoint.Y, lPrintEarnedSize.Width, lPrintEarnedSize.Height))
            pgChart.DrawString(lPrintEarnedText, lPrintEarnedFont, lPrintEarnedBrush, lPrintEarnedRect)
        End If

        If mPropertiesAccounting.mDrawChartAccountingActual Then
            lPrintActualY = CInt(lPrintY + lPrintEarnedSize.Height)
            lPrintActualPoint = New PointF(lPrintX, lPrintActualY)
            lPrintActualRect = New RectangleF(lPrintActualPoint, lPrintActualSize)
            pgChart.FillRectangle(Brushes.White, lPrintActualRect)
            pgChart.DrawRectangle(Pens.Black, New Rectangle(lPrintActualPoint.X, lPrintActualPoint.Y, lPrintActualSize.Width, lPrintActualSize.Height))
            pgChart.DrawString(lPrintActualText, lPrintActualFont, lPrintActualBrush, lPrintActualRect)
        End If

    End Sub

    Public Property PropertiesAccounting() As cPropertiesAccounting
        Get
            Return mPropertiesAccounting
        End Get
        Set(ByVal Value As cPropertiesAccounting)
            mPropertiesAccounting = Value
        End Set
    End Property

    ''' <summary>
    ''' Draws the vertical calendar grid for the visible days and hatches non-working days when
    ''' enabled. It then closes the grid with either an end-of-project line or a day line at the
    ''' first day beyond the drawn range. Each day's X is its distance from the chart start day's
    ''' left edge, multiplied by pXscale.
    ''' </summary>
    Public Sub DrawResourceDayLines(ByVal pProject As cDalreliaProject, ByVal pCalZID As Integer, ByRef pGchart As Graphics, ByVal pChartBounds As Rectangle, ByVal pXscale As Single, ByVal pYscale As Single, ByVal pChartStartDay As cCalendarDay, ByVal pChartEndDay As cCalendarDay, ByVal pYoffset As Single, Optional ByVal pZoomScaleX As Single = 1, Optional ByVal pZoomScaleY As Single = 0, Optional ByVal pPropertiesPrintZone As cPropertiesChart = Nothing)

        ' draw the normal day lines

        Dim i As Integer
        Dim lDay As cCalendarDay
        Dim lIX As Single
        Dim lEndIX As Single
        Dim lDayWidthPixels As Single
        Dim lNoWorkVerticalHatch As Boolean
        Dim lYAxisHeight As Single
        Dim lXStart As Integer
        Dim lYStart As Single
        Dim lCalHideNoWorkDays As Boolean
        Dim lY As Integer
        Dim lDisplayDayLines As Boolean
        Dim lDisplayWeekLines As Boolean
        Dim lDisplayMonthLines As Boolean
        Dim lDisplayQuarterLines As Boolean
        Dim lDisplayYearLines As Boolean
        Dim lCD As cCalendarDay

        ' A Y zoom of zero means the X zoom is used for both axes.
        If pZoomScaleY = 0 Then pZoomScaleY = pZoomScaleX

        lXStart = pChartStartDay.XStartPixels

        ' A print zone's chart properties replace the project's when supplied.
        If pPropertiesPrintZone Is Nothing Then
            With mProject.PropertiesChart
                lDisplayDayLines = .DisplayDayLines
                lDisplayWeekLines = .DisplayWeekLines
                lDisplayMonthLines = .DisplayMonthLines
                lDisplayQuarterLines = .DisplayQuarterLines
                lDisplayYearLines = .DisplayYearLines
                lNoWorkVerticalHatch = .NoWorkVertHatch
            End With
        Else
            With pPropertiesPrintZone
                lDisplayDayLines = .DisplayDayLines
                lDisplayWeekLines = .DisplayWeekLines
                lDisplayMonthLines = .DisplayMonthLines
                lDisplayQuarterLines = .DisplayQuarterLines
                lDisplayYearLines = .DisplayYearLines
                lNoWorkVerticalHatch = .NoWorkVertHatch
            End With
        End If

        lCalHideNoWorkDays = mPropertiesCalendar.CalendarHideNoWorkDays

        If lDisplayDayLines Then
            If pXscale < 0.15 Or pProject.mDayWidthPixels < 5 Then
                mDrawDayLines = False
            Else
                mDrawDayLines = True
            End If
        Else
            mDrawDayLines = False
        End If

        If lDisplayWeekLines Then
            If pXscale < 0.05 Or pProject.mDayWidthPixels < 2 Then
                mDrawWeekLines = False
            Else
                mDrawWeekLines = True
            End If
        Else
            mDrawWeekLines = False
        End If

        If lDisplayMonthLines Then
            If pXscale < 0.02 Or pProject.mDayWidthPixels < 0.5 Then
                mDrawMonthLines = False
            Else
                mDrawMonthLines = True
            End If
        Else
            mDrawMonthLines = False
        End If
        mDrawQuarterLines = lDisplayQuarterLines
        mDrawYearLines = lDisplayYearLines

        lDay = pChartStartDay

        If Not lDay Is Nothing Then
            mXscale = pXscale

            lDayWidthPixels = pProject.mDayWidthPixels * pXscale
            ' On screen the height is divided by the Y zoom so the grid spans the bounds in
            ' unzoomed units; when printing, the bounds height is used unchanged.
            If sPrinting Then
                lYAxisHeight = pChartBounds.Height
            Else
                lYAxisHeight = pChartBounds.Height / pZoomScaleY
            End If
            lYStart = 0
            ' Right edge of the visible area in day-pixel units: the bounds width with the X zoom
            ' undone, shifted to begin at the chart start day, plus one pixel of slack.
            lEndIX = (pChartBounds.Width / pZoomScaleX) + lXStart + 1
            lY = 0

            ' The walk advances by list index from the start day, so Item(i) yields Nothing once
            ' past the last day.
            i = IndexOfItem(lDay)
            Try
                While lDay <= pChartEndDay
                    lCD = lDay
                    ' The first day whose right edge lies beyond the visible width ends the walk.
                    If lCD.XEndPixels <= lEndIX Then

                        ' Converting to Integer rounds the scaled X to a whole pixel.
                        lIX = CInt((lCD.XStartPixels - lXStart) * pXscale)

                        ' A hidden day gets no hatch, but DrawChartDayLine still runs for it.
                        If Not lCD.Hidden(pCalZID, mChartHiddenDays, lCalHideNoWorkDays) Then
                            If lNoWorkVerticalHatch And Not lDay.Workday(pCalZID) Then
                                pGchart.FillRectangle(mDisplayNoWorkVerticalHatchBrush, New Rectangle(lIX, 1 + lY, lDayWidthPixels, lYAxisHeight - 2))
                            End If
                        End If

                        lCD.DrawChartDayLine(pGchart, lIX, lY, lYAxisHeight, mDrawYearLines, mDrawQuarterLines, mDrawMonthLines, mDrawWeekLines, mDrawDayLines, mDrawHourLines, mDrawMinuteLines, mDrawSecondLines, pPropertiesPrintZone)

                    Else
                        Exit While
                    End If
                    lCD = Nothing
                    i += 1
                    lDay = Item(i)
                    If lDay Is Nothing Then Exit While
                    If lDay > pChartEndDay Then Exit While
                End While
                ' Nothing here means the walk ran off the end of the day list, so the project end
                ' is marked at the end day's right edge. Otherwise a plain day line closes the
                ' grid at the left edge of the first undrawn day.
                If lDay Is Nothing Then
                    lDay = pChartEndDay
                    Dim lPCED As cCalendarDay
                    If Not lDay Is Nothing Then
                        lPCED = lDay
                        lIX = (lPCED.XEndPixels - lXStart) * pXscale
                        ' Both closing lines are clamped to X 0 and skipped when they fall past
                        ' the right bound in unzoomed units.
                        If lIX < 0 Then lIX = 0
                        If lIX < pChartBounds.Right / pZoomScaleX Then
                            lDay.DrawEndOfProjectDayLine(pGchart, lIX, lY, lYAxisHeight)
                        End If
                        lPCED = Nothing
                    End If
                Else
                    lIX = CInt((lDay.XStartPixels - lXStart) * pXscale)
                    If lIX < 0 Then lIX = 0
                    If lIX < pChartBounds.Right / pZoomScaleX Then
                        pGchart.DrawLine(cCalendarDay.gDayPen, lIX, lY, lIX, lYAxisHeight + lY)
                    End If
                End If
                ' This line is reached only when drawing completes. An exception skips it and is
                ' shown in a message box instead of reaching the caller.
                bNeedToUpdateBrushes = False
            Catch ex As Exception
                MsgBox("Error: Draw Resource Day Lines - " & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Copies grid settings from chart properties into drawing state. The line pens go into
    ''' cCalendarDay's shared pen fields, so they apply to every day drawn afterwards. The draw
    ''' flags and the non-work hatch brush go into this span, and DrawResourceDayLines later narrows
    ''' the flags by zoom.
    ''' </summary>
    Public Sub UpdateDisplayDayLines(ByVal pPropertiesChart As cPropertiesChart)

        With pPropertiesChart
            ' The previous hatch brush is disposed before its replacement is created, releasing
            ' its GDI handle on each call.
            If Not mDisplayNoWorkVerticalHatchBrush Is Nothing Then
                mDisplayNoWorkVerticalHatchBrush.Dispose()
                mDisplayNoWorkVerticalHatchBrush = Nothing
            End If

            cCalendarDay.gDayPen = .DisplayDayLineStyle.LinePen

            cCalendarDay.gWeekPen = .DisplayWeekLineStyle.LinePen

            cCalendarDay.gMonthPen = .DisplayMonthLineStyle.LinePen

            cCalendarDay.gQuarterPen = .DisplayQuarterLineStyle.LinePen

            cCalendarDay.gYearPen = .DisplayYearLineStyle.LinePen

            mDrawDayLines = .DisplayDayLines
            mDrawWeekLines = .DisplayWeekLines
            mDrawMonthLines = .DisplayMonthLines
            mDrawQuarterLines = .DisplayQuarterLines
            mDrawYearLines = .DisplayYearLines

            mDisplayNoWorkVerticalHatchBrush = New System.Drawing.Drawing2D.HatchBrush(.NoWorkVerticalHatchStyle, .NoWorkVerticalHatchForeColor, .NoWorkVerticalHatchBackColor)
        End With
        ' Marks the brushes as changed; a completed DrawResourceDayLines clears the flag.
        bNeedToUpdateBrushes = True

    End Sub

    ''' <summary>
    ''' Stores the scale before day coordinates are recomputed for the given calendar.
    ''' </summary>
    Public Sub ChangeScale(ByVal pProject As cDalreliaProject, ByVal pCalZID As Integer, ByVal pXscale As Single)

        mXscale = pXscale
        UpdateCalendarCoordinates(pProject, pCalZID)

    End Sub
    ''' <summary>
    ''' Sets the width on both this span and the project, then recomputes coordinates. Drawing and
    ''' AddWorkDays in this class size days from the project's mDayWidthPixels.
    ''' </summary>
    Public Sub ChangeDayWidth(pProject As cDalreliaProject, pCalZID As Integer, ByVal pPixelsPerDay As Single)
        mDayWidthPixels = pPixelsPerDay
        pProject.DayWidthPixels = pPixelsPerDay
        UpdateCalendarCoordinates(pProject, pCalZID)
    End Sub

    Public Property Days() As SortedList(Of DateTime, cCalendarDay)
        Get
            Days = mDays
        End Get
        Set(ByVal Value As SortedList(Of DateTime, cCalendarDay))
            mDays = Value
        End Set
    End Property

    Public ReadOnly Property DayList As IList(Of cCalendarDay)
        Get
            Return mDayList
        End Get
    End Property

    ''' <summary>
    ''' Counts entries in mDays, which holds one entry per date key.
    ''' </summary>
    Public ReadOnly Property TotalSpanDays() As Integer
        Get
            TotalSpanDays = mDays.Count
        End Get
    End Property

    ''' <summary>
    ''' ContainsValue scans all values, unlike the keyed date lookups below.
    ''' </summary>
    Public Function Contains(ByVal Value As cCalendarDay) As Boolean

        Contains = mDays.ContainsValue(Value)

    End Function

    ''' <summary>
    ''' The key check uses only the date part, so any time of day on a spanned date finds that day;
    ''' an unspanned date gives Nothing.
    ''' </summary>
    Public Function Day(ByVal pDate As Date) As cCalendarDay

        If mDays.ContainsKey(pDate.Date) Then
            Day = Item(pDate)
        Else
            Day = Nothing
        End If

    End Function

    ''' <summary>
    ''' Scans in list order for the day number and returns the first match, or Nothing.
    ''' </summary>
    Public Function ProjectDay(ByVal pDayOfProject As Integer) As cCalendarDay

        For Each lDay As cCalendarDay In mDayList
            If lDay.DayOfProject = pDayOfProject Then
                Return lDay
            End If
        Next
        Return Nothing

    End Function

    ''' <summary>
    ''' Membership is checked in mWorkDays, but the returned day comes from the full day collection.
    ''' Dates that are not working days give Nothing.
    ''' </summary>
    Public Function WorkDay(ByVal pDate As Date) As cCalendarDay

        If mWorkDays.ContainsKey(pDate.Date) Then
            WorkDay = Item(pDate)
        Else
            WorkDay = Nothing
        End If

    End Function

    ''' <summary>
    ''' Returns the day for pDate and grows the span at either end when the date lies outside it.
    ''' Example: with the last day on the 10th and pDate on the 12th, the 2-day gap plus one passes
    ''' 3 to AddDays. An empty span, a date inside the range with no entry, or a failed add gives
    ''' Nothing.
    ''' </summary>
    Public Function GetDayAddSpanIfNeeded(ByVal pProject As cDalreliaProject, ByVal pDate As Date) As cCalendarDay

        Dim lNumDaysToAdd As Integer
        Dim lFirstDay As cCalendarDay
        Dim lLastDay As cCalendarDay
        Dim lTimeSpan As System.TimeSpan
        Dim lStartDate As Date
        Dim lSuccess As Boolean

        If mDays.Count = 0 Then Return Nothing

        If mDays.ContainsKey(pDate.Date) Then
            GetDayAddSpanIfNeeded = Item(pDate)
        Else
            lFirstDay = FirstDay
            lLastDay = Lastday
            If pDate > lLastDay.DayDate Then
                ' TimeSpan.Days drops the fractional part, so a time of day on pDate does not
                ' raise the count.
                lTimeSpan = pDate.Subtract(lLastDay.DayDate)
                lNumDaysToAdd = lTimeSpan.Days + 1
                lSuccess = AddDays(pProject, lNumDaysToAdd)
                If lSuccess Then
                    Return Item(pDate)
                Else
                    Return Nothing
                End If
            ElseIf pDate < lFirstDay.DayDate Then
                lStartDate = lFirstDay.DayDate
                ' Here only the date part is subtracted, giving the whole days back to the first
                ' day, plus one.
                lTimeSpan = lStartDate.Subtract(pDate.Date)
                lNumDaysToAdd = lTimeSpan.Days + 1
                lSuccess = InsertDays(pProject, lNumDaysToAdd)
                If lSuccess Then
                    Return Item(pDate)
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End If

    End Function

    ''' <summary>
    ''' Maps an X offset, measured from the chart start day's left edge, to the day covering it by
    ''' walking forward one day at a time. Example: with the start day at 100 px and 20 px days, pX
    ''' 45 passes right edges 20 and 40 and stops at the third day (40 to 60), which contains 45. A
    ''' day ending exactly at pX is returned. A negative pX, running past the last day, or any
    ''' exception gives Nothing.
    ''' </summary>
    Public Function DayAtXLoc(ByVal pX As Integer) As cCalendarDay

        Dim lDay As cCalendarDay
        Dim lXOffset As Integer

        If mProject.mChartStartDay Is Nothing Then
            Return Nothing
        End If

        Try
            ' The SortedList indexer throws when the chart start date has no entry, and the Catch
            ' turns that into Nothing.
            lDay = mDays(mProject.mChartStartDay.DayDate)
            lXOffset = lDay.XStartPixels
            While lDay.XEndPixels - lXOffset < pX
                lDay = NextDayFromDay(lDay)
                If lDay Is Nothing Then
                    Return Nothing
                End If
            End While
            'now lDay is day containing x
            If pX >= lDay.XStartPixels - lXOffset And pX <= lDay.XEndPixels - lXOffset Then
                Return lDay
            Else
                Return Nothing
            End If
        Catch ex As Exception
            ' error, so don't return anything
            Return Nothing
        End Try

    End Function

    Public ReadOnly Property TimeWorking() As TimeSpan
        Get
            TimeWorking = mTimeWorking
        End Get
    End Property

    Public ReadOnly Property TotalWorkHours() As Double
        Get
            TotalWorkHours = mTotalWorkHours
        End Get
    End Property

    ''' <summary>
    ''' Reshapes the existing day collection to run from mSpanStart to mSpanEnd, then renumbers
    ''' every day from 1 and recomputes totals, holidays and X positions. An empty collection is
    ''' filled by AddDaysForCalendarSpan instead and returns without the renumbering pass. Errors go
    ''' only to debug output, so a failure can leave the collection partly adjusted.
    ''' </summary>
    Public Sub InitializeCalendarDays(ByVal pProject As cDalreliaProject)

        Dim lTotalSpanDays As Long

        Dim lFirstDay As cCalendarDay
        Dim lLastDay As cCalendarDay
        Dim lDay As cCalendarDay
        Dim ltimeX As Single
        Dim lCalZID As Integer
        Dim lCalHideNoWorkDays As Boolean

        lCalHideNoWorkDays = mPropertiesCalendar.CalendarHideNoWorkDays
        lCalZID = pProject.DisplayedCalendarZID

        On Error GoTo ErrHandler

        ' Unset span bounds stop the rebuild with a message box.
        If mSpanStart.Date = DateTime.MinValue Or mSpanEnd.Date = DateTime.MinValue Then
            MsgBox("Invalid TimeSpan!", MsgBoxStyle.Critical Or MsgBoxStyle.Information)
            Exit Sub
        End If

        lTotalSpanDays = TotalSpanDays
        If lTotalSpanDays = 0 Then
            ltimeX = 0
            AddDaysForCalendarSpan(pProject)
            Exit Sub
        ElseIf lTotalSpanDays > 0 Then
            lLastDay = Item(mDays.Count - 1)
            ' Days past the new end are removed from the back one at a time.
            While mSpanEnd < lLastDay.DayDate
                Me.Remove(lLastDay)
                lLastDay = Item(mDays.Count - 1)
            End While
            ' After appending up to mSpanEnd, the front is still adjusted and every day is
            ' renumbered below.
            If mSpanEnd > lLastDay.DayDate Then
                ' Appends the gap in whole days: a last day on the 10th and an end on the 13th
                ' appends 3 days.
                AddDays(pProject, mSpanEnd.Subtract(lLastDay.DayDate).Days)
                lFirstDay = Item(0)
                If mSpanStart < lFirstDay.DayDate Then
                    ' TimeSpan is smaller, so lets add those days from back then delete from front...
                End If
            End If
            lFirstDay = Item(0)
            ' Missing leading days are created one day earlier at a time until the start is
            ' reached. Surplus leading days are then dropped from the front.
            While mSpanStart < lFirstDay.DayDate
                lDay = New cCalendarDay(pProject, Me)
                lDay.DayDate = lFirstDay.DayDate.AddDays(-1)
                Me.Add(lDay)
                lFirstDay = lDay
            End While
            While mSpanStart > lFirstDay.DayDate
                Me.Remove(lFirstDay)
                lFirstDay = Item(0)
            End While
        End If

        ' The counters, totals and holidays are reset before the renumbering pass. lTotalSpanDays
        ' is reused as the 1-based day number and ltimeX as the starting X.
        lTotalSpanDays = 0
        Call ResetTimeWorking()
        Call ResetTotalWorkHours()
        Call ResetTotalWorkDays()
        ltimeX = 0
        Call ResetCalendarHolidays(-1)

        For Each lDay In mDayList
            lTotalSpanDays = lTotalSpanDays + 1
            UpdateCalendarDay(pProject, lDay, lTotalSpanDays, ltimeX, lCalHideNoWorkDays, lCalZID)
        Next

        Exit Sub
ErrHandler:
        Debug.Print("cProjectSpan:InitializeCalendarDays - " & Err.Description)
        Err.Clear()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Appends days after the current last day until pWorkDaysToAdd working days have been added,
    ''' so non-working days in between are appended too. A day counts when it is a workday in
    ''' calendar 0 and also, when pCalZID is above 0, in that calendar. Returns True only when at
    ''' least one workday was counted; a request of zero or less adds nothing and returns False.
    ''' </summary>
    Public Function AddWorkDays(ByVal pProject As cDalreliaProject, ByVal pCalZID As Integer, ByVal pWorkDaysToAdd As Integer) As Boolean

        Dim lCount As Integer
        Dim lWorkDayCount As Integer
        Dim lDayCount As Integer
        Dim lPreviousDay As cCalendarDay
        Dim lNextDay As cCalendarDay
        Dim lNewDayX As Single
        Dim lCalHideNoWorkDays As Boolean
        Dim lCalZID As Integer

        ' Adds the specified number of days to this project TimeSpan

        lCalHideNoWorkDays = mPropertiesCalendar.CalendarHideNoWorkDays
        lCalZID = pProject.DisplayedCalendarZID

        On Error GoTo ErrHandler

        lWorkDayCount = TotalSpanDays + 1

        lNextDay = Nothing

        ' Example: if calendar 0 treats weekends as non-working, asking for 2 workdays after a
        ' Friday appends Saturday through Tuesday.
        While lDayCount < pWorkDaysToAdd

            lPreviousDay = mDayList(mDays.Count - 1)
            lNextDay = New cCalendarDay(pProject, Me)

            lNextDay.InitializeArraysForCalendars(Me, -1)
            lNextDay.DayDate = lPreviousDay.DayDate.AddDays(1)

            ' A hidden previous day takes no width, so the new day starts at the same X. Otherwise
            ' the new day starts one project day width further right.
            If lPreviousDay.Hidden(pCalZID, mChartHiddenDays, lCalHideNoWorkDays) Then
                lNewDayX = lPreviousDay.XStartPixels
            Else
                lNewDayX = lPreviousDay.XStartPixels + pProject.mDayWidthPixels
            End If

            ' Day state uses the project's displayed calendar, while the hidden and workday tests
            ' use pCalZID. The day number comes from GetUniqueID rather than the day's position.
            UpdateCalendarDay(pProject, lNextDay, GetUniqueID(), lNewDayX, lCalHideNoWorkDays, lCalZID)

            Me.Add(lNextDay)
            lCount = lCount + 1

            If lNextDay.Workday(0) Then
                If pCalZID > 0 Then
                    If lNextDay.Workday(pCalZID) Then lDayCount = lDayCount + 1
                Else
                    lDayCount = lDayCount + 1
                End If
            End If
        End While

        ' The span end moves out to cover the last appended day.
        If lNextDay IsNot Nothing Then
            If lNextDay.DayDate > Me.mSpanEnd Then mSpanEnd = lNextDay.DayDate
        End If

        If lDayCount > 0 Then AddWorkDays = True

        lNextDay = Nothing

        Exit Function
' On error, the days appended so far stay in place and the function returns False.
ErrHandler:
        Debug.Print("cProjectSpan:AddWorkDays - " & Err.Description)
        Err.Clear()
        Exit Function
    End Function

End Class
