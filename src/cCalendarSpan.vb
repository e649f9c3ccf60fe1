' Splits a task's range of calendar days into spans of work days and no-work days, and collects
' the work days that the chart hides. The constructor stores the project calendar, the task
' calendar ID and the first and last days, then immediately runs GetWorkSpansAndNoWorkSpans. That
' method passes each finished run of same-status days to AddSpan, which files it into AllSpans and
' into WorkSpans or NonWorkSpans. Hidden work days are grouped into blocks of consecutive hidden
' days, and each block is appended to the caller's list as a separate collection.
Option Explicit On
Imports System.Data.SqlClient
Imports Dalrelia.ModCDSupport
Imports Dalrelia.DalreliaGeneral

<Serializable()> Public Class cCalendarSpan

    Private mProjSpan As cProjectSpan
    Private mTaskCalID As Integer
    Private mSpanStartDay As cCalendarDay
    Private mSpanEndDay As cCalendarDay
    Private mAllSpans As New colSpans
    Private mWorkSpans As New colSpans
    Private mNonWorkSpans As New colSpans
    ''' <summary>
    ''' The block of hidden work days being gathered; it is replaced by a fresh collection once
    ''' handed to the caller, so blocks already in the caller's list are not changed afterwards.
    ''' </summary>
    Private mHiddenWorkDays As colCalendarDays

    <System.Runtime.Serialization.OnDeserializing()> Private Sub OnDeserializing(ByVal context As System.Runtime.Serialization.StreamingContext)
    End Sub
    <System.Runtime.Serialization.OnDeserialized()> _
    Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)
    End Sub

    Public Sub New(ByVal pTaskCalID As Integer, ByRef pProjCal As cProjectSpan, ByVal pSpanStart As cCalendarDay, ByVal pSpanEnd As cCalendarDay, _
                   ByVal pcolHiddenWorkDays As ArrayList, ByVal pDefaultDisplayCalendarZID As Integer, ByVal pTaskDurationType As eDurationType)
        mSpanStartDay = pSpanStart
        mSpanEndDay = pSpanEnd
        mProjSpan = pProjCal
        mTaskCalID = pTaskCalID
        GetWorkSpansAndNoWorkSpans(pDefaultDisplayCalendarZID, pcolHiddenWorkDays, pTaskDurationType)
    End Sub

    ''' <summary>
    ''' Does nothing when no project span is set. It clears pcolHiddenWorkDays and the current block
    ''' but not the three span lists, so calling it again appends further spans to those already
    ''' gathered. With SpanTime duration every day, including start and finish, counts as a work
    ''' day, so the whole range becomes one work span; otherwise each day is tested against the task
    ''' calendar.
    ''' </summary>
    Public Sub GetWorkSpansAndNoWorkSpans(ByVal pzChartDisplayCalID As Integer, ByVal pcolHiddenWorkDays As ArrayList, ByVal pTaskDurationType As eDurationType)
        Dim lCount As Integer
        Dim lStartDay As cCalendarDay
        Dim lLastDay As cCalendarDay
        Dim lDay0 As cCalendarDay
        Dim lDayN As cCalendarDay
        Dim lDay As cCalendarDay
        Dim lSpanFirstDay As cCalendarDay
        Dim lSpanLastDay As cCalendarDay
        Dim lStartDayIsWorkDay As Boolean
        Dim lOneAfterStartDayIsWorkDay As Boolean
        Dim lFinishDayIsWorkDay As Boolean
        Dim lLastDayIsWorkDay As Boolean
        Dim lHidden As Boolean
        Dim lHideNoWorkDays As Boolean
        Dim lHiddenDays As cHiddenDays
        Dim lProjectLastDay As cCalendarDay

        If mProjSpan Is Nothing Then Exit Sub

        lHideNoWorkDays = mProjSpan.PropertiesCalendar.CalendarHideNoWorkDays
        lDay0 = mProjSpan.Day(mSpanStartDay.DayDate)
        lDayN = mProjSpan.Day(mSpanEndDay.DayDate)

        If pTaskDurationType = eDurationType.SpanTime Then
            lStartDayIsWorkDay = True
            lFinishDayIsWorkDay = True
        Else
            lStartDayIsWorkDay = lDay0.Workday(mTaskCalID)
            lFinishDayIsWorkDay = lDayN.Workday(mTaskCalID)
        End If

        lHiddenDays = mProjSpan.ChartHiddenDays

        mHiddenWorkDays = New colCalendarDays
        lCount = 0 'Number of Hidden Work-Days in this span. Add span to pcolHiddenWorkDays if >0
                   'Clear the pcolHiddenWorkDays
        pcolHiddenWorkDays.Clear()

        If mSpanStartDay = mSpanEndDay Then
            'the day-span is just one day
            Call AddSpan(mSpanStartDay, lStartDayIsWorkDay, mSpanEndDay, lFinishDayIsWorkDay)
            ' With only one day to test, a hidden work day becomes a one-day block at once.
            If lFinishDayIsWorkDay Then
                'check if the Work-day is hidden on the chart
                lHidden = lDayN.Hidden(pzChartDisplayCalID, lHiddenDays, lHideNoWorkDays)
                If lHidden Then
                    'add to the hidden work-day collection
                    mHiddenWorkDays.Add(lDayN)
                    pcolHiddenWorkDays.Add(mHiddenWorkDays)
                    lCount = lCount + 1
                End If
            End If
            Exit Sub
        End If

        If mSpanEndDay = mProjSpan.NextDayFromDay(mSpanStartDay) Then
            'the day-span is just two days apart
            If (Not lStartDayIsWorkDay) And (Not lFinishDayIsWorkDay) Then
                'both start and end Days are non-work days - add as no-work span
                Call AddSpan(mSpanStartDay, lStartDayIsWorkDay, mSpanEndDay, lFinishDayIsWorkDay)
            ElseIf lStartDayIsWorkDay And lFinishDayIsWorkDay Then
                'both start and end Days are work-days - add as work span
                Call AddSpan(mSpanStartDay, lStartDayIsWorkDay, mSpanEndDay, lFinishDayIsWorkDay)
                'check if the work-day is hidden on the chart
                lHidden = lDay0.Hidden(pzChartDisplayCalID, lHiddenDays, lHideNoWorkDays)
                If lHidden Then
                    mHiddenWorkDays.Add(lDay0)
                    lCount = lCount + 1
                End If
                lHidden = lDayN.Hidden(pzChartDisplayCalID, lHiddenDays, lHideNoWorkDays)
                If lHidden Then
                    mHiddenWorkDays.Add(lDayN)
                    lCount = lCount + 1
                End If
                ' If both days are hidden they form one block of two; if only one is hidden it
                ' forms a block of one.
                If lCount > 0 Then pcolHiddenWorkDays.Add(mHiddenWorkDays)
            Else
                'span of two days, where one is a work-day and the other is a non-work day
                Call AddSpan(mSpanStartDay, lStartDayIsWorkDay, mSpanStartDay, lStartDayIsWorkDay)
                Call AddSpan(mSpanEndDay, lFinishDayIsWorkDay, mSpanEndDay, lFinishDayIsWorkDay)
                ' Only the work day of the pair can join a hidden block.
                If lStartDayIsWorkDay Then
                    lHidden = lDay0.Hidden(pzChartDisplayCalID, lHiddenDays, lHideNoWorkDays)
                    If lHidden Then
                        mHiddenWorkDays.Add(lDay0)
                        lCount = lCount + 1
                    End If
                End If
                If lFinishDayIsWorkDay Then
                    lHidden = lDayN.Hidden(pzChartDisplayCalID, lHiddenDays, lHideNoWorkDays)
                    If lHidden Then
                        mHiddenWorkDays.Add(lDayN)
                        lCount = lCount + 1
                    End If
                End If
                If lCount > 0 Then pcolHiddenWorkDays.Add(mHiddenWorkDays)
            End If
        Else
            'span apart by more than 2 days
            'mSpanStartDay and mSpanEndDay cannot both be null

            lStartDay = lDay0
            ' From here on, lOneAfterStartDayIsWorkDay holds the status of the current lDay, not
            ' just the day after the start. lStartDay and lStartDayIsWorkDay mark the run in
            ' progress, and lLastDay is the previous day.
            lLastDay = lStartDay
            lDay = mProjSpan.NextDayFromDay(lStartDay)
            If pTaskDurationType = eDurationType.SpanTime Then
                lOneAfterStartDayIsWorkDay = True
            Else
                lOneAfterStartDayIsWorkDay = lDay.Workday(mTaskCalID)
            End If
            lProjectLastDay = mProjSpan.Lastday

            ' The start day opens the first hidden block if it is a hidden work day.
            If lStartDayIsWorkDay Then
                lHidden = lStartDay.Hidden(pzChartDisplayCalID, lHiddenDays, lHideNoWorkDays)
                If lHidden Then
                    mHiddenWorkDays.Add(lStartDay)
                    lCount = lCount + 1
                End If
            End If

            'go through all the Days from 1 after the start-day until the day before mSpanEndDay 
            'looking for hidden-work-days
            Do While lDay < lDayN 'this will stop on the lProjectLastDay

                ' A hidden no-work day neither joins nor closes a block, so hidden work days on
                ' either side of it land in the same block.
                If lOneAfterStartDayIsWorkDay Then
                    lHidden = lDay.Hidden(pzChartDisplayCalID, lHiddenDays, lHideNoWorkDays)
                    If lHidden Then
                        mHiddenWorkDays.Add(lDay)
                        lCount = lCount + 1
                    Else
                        'a visible work-day closes the current block of hidden work-days
                        If lCount > 0 Then
                            pcolHiddenWorkDays.Add(mHiddenWorkDays)
                            mHiddenWorkDays = New colCalendarDays
                            lCount = 0
                        End If
                    End If
                Else
                    'a no-work day that is not hidden closes the current block of hidden work-days
                    'and starts a new collection
                    If Not lDay.Hidden(pzChartDisplayCalID, lHiddenDays, lHideNoWorkDays) Then
                        If lCount > 0 Then
                            pcolHiddenWorkDays.Add(mHiddenWorkDays)
                            mHiddenWorkDays = New colCalendarDays
                            lCount = 0
                        End If
                    End If
                End If

                ' For example, with days W W N N W, reaching the first N closes the run with a
                ' work span over the first two days and starts a no-work run at that N.
                If lOneAfterStartDayIsWorkDay <> lStartDayIsWorkDay Then

                    'create a span when a block of Days with same status switches to the other status
                    lSpanFirstDay = mProjSpan.Day(lStartDay.DayDate)
                    lSpanLastDay = mProjSpan.Day(lLastDay.DayDate)
                    If lSpanFirstDay IsNot Nothing And lSpanLastDay IsNot Nothing Then
                        Call AddSpan(lSpanFirstDay, lStartDayIsWorkDay, lSpanLastDay, lLastDay.Workday(mTaskCalID))
                    End If

                    lStartDay = lDay
                    lStartDayIsWorkDay = lOneAfterStartDayIsWorkDay
                    If lDay Is Nothing Then
                        lDay = lLastDay
                        Exit Do
                    End If

                End If

                lLastDay = lDay

                ' Stops at the project's last day, and below when NextDayFromDay has no next day,
                ' so the walk never leaves the project span.
                If lDay = lProjectLastDay Then
                    Exit Do
                End If

                lDay = mProjSpan.NextDayFromDay(lDay)
                If lDay Is Nothing Then
                    Exit Do
                End If

                If pTaskDurationType = eDurationType.SpanTime Then
                    lOneAfterStartDayIsWorkDay = True
                Else
                    lOneAfterStartDayIsWorkDay = lDay.Workday(mTaskCalID)
                End If

            Loop

            ' Reached only when the walk arrived at the end day; if it stopped earlier, no closing
            ' span is added and an open hidden block is not passed on. In the W W N N W example,
            ' lLastDay is the second N, which differs from the W end, so a no-work span over both
            ' Ns and a one-day work span on the end day are added.
            If lDay = lDayN Then
                'add the last span at last span-end-date
                lSpanFirstDay = mProjSpan.Day(lStartDay.DayDate)
                lSpanLastDay = mProjSpan.Day(lDay.DayDate)
                If lSpanFirstDay IsNot Nothing And lSpanLastDay IsNot Nothing Then
                    If pTaskDurationType = eDurationType.SpanTime Then
                        lLastDayIsWorkDay = True
                    Else
                        lLastDayIsWorkDay = lLastDay.Workday(mTaskCalID)
                    End If
                    ' If the run in progress has the end day's status, the end day simply extends
                    ' it.
                    If lLastDayIsWorkDay = lFinishDayIsWorkDay Then
                        Call AddSpan(lSpanFirstDay, lStartDayIsWorkDay, lSpanLastDay, lFinishDayIsWorkDay)
                    Else
                        lLastDay = mProjSpan.Day(lLastDay.DayDate)
                        Call AddSpan(lSpanFirstDay, lStartDayIsWorkDay, lLastDay, lLastDayIsWorkDay)
                        Call AddSpan(lSpanLastDay, lFinishDayIsWorkDay, lSpanLastDay, lFinishDayIsWorkDay)
                    End If
                End If

                If lFinishDayIsWorkDay Then
                    'check if the Work-day is hidden on the chart
                    lHidden = lDay.Hidden(pzChartDisplayCalID, lHiddenDays, lHideNoWorkDays)
                    If lHidden Then
                        'add to the hidden work-day collection
                        mHiddenWorkDays.Add(lDay)
                        lCount = lCount + 1
                    End If
                End If

                ' Passes on the last open block, which may include the end day.
                If lCount > 0 Then pcolHiddenWorkDays.Add(mHiddenWorkDays)

            End If

        End If

    End Sub

    ''' <summary>
    ''' The setter replaces the list outright, and AddSpan appends to whichever list is currently
    ''' set.
    ''' </summary>
    Property WorkSpans() As colSpans
        Get
            Return mWorkSpans
        End Get
        Set(value As colSpans)
            mWorkSpans = value
        End Set
    End Property
    Property NonWorkSpans() As colSpans
        Get
            Return mNonWorkSpans
        End Get
        Set(value As colSpans)
            mNonWorkSpans = value
        End Set
    End Property
    Property AllSpans() As colSpans
        Get
            Return mAllSpans
        End Get
        Set(value As colSpans)
            mAllSpans = value
        End Set
    End Property

    ''' <summary>
    ''' Matching flags give one span over the whole range. Mixed flags give two one-day spans, one
    ''' on each endpoint, each in the list for its own status, and the days between the endpoints
    ''' are not covered. Every span is also added to mAllSpans as a separate cSpan instance, so
    ''' AllSpans holds all spans in the order they were added.
    ''' </summary>
    Public Sub AddSpan(ByVal pStart As cCalendarDay, ByVal pStartWorkday As Boolean, ByVal pEnd As cCalendarDay, ByVal pEndWorkday As Boolean)
        If pStartWorkday And pEndWorkday Then
            mWorkSpans.Add(New cSpan(pStart, pStartWorkday, pEnd, pEndWorkday))
            mAllSpans.Add(New cSpan(pStart, pStartWorkday, pEnd, pEndWorkday))
        ElseIf Not pStartWorkday And Not pEndWorkday Then
            mNonWorkSpans.Add(New cSpan(pStart, pStartWorkday, pEnd, pEndWorkday))
            mAllSpans.Add(New cSpan(pStart, pStartWorkday, pEnd, pEndWorkday))
        Else
            If pStartWorkday Then 'work in start and Non-Work in Final
                mWorkSpans.Add(New cSpan(pStart, pStartWorkday, pStart, pStartWorkday))
                mNonWorkSpans.Add(New cSpan(pEnd, pEndWorkday, pEnd, pEndWorkday))
                mAllSpans.Add(New cSpan(pStart, pStartWorkday, pStart, pStartWorkday))
                mAllSpans.Add(New cSpan(pEnd, pEndWorkday, pEnd, pEndWorkday))
            Else 'non-work in start and work in final
                If Not pStartWorkday Then
                    mWorkSpans.Add(New cSpan(pEnd, pEndWorkday, pEnd, pEndWorkday))
                    mNonWorkSpans.Add(New cSpan(pStart, pStartWorkday, pStart, pStartWorkday))
                    mAllSpans.Add(New cSpan(pStart, pStartWorkday, pStart, pStartWorkday))
                    mAllSpans.Add(New cSpan(pEnd, pEndWorkday, pEnd, pEndWorkday))
                End If
            End If
        End If

    End Sub
End Class
