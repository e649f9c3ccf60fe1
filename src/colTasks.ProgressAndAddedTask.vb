' Works out, for a predecessor task, the latest date it may finish without pushing back any
' finish-to-start or finish-to-finish successor found in mTaskList. One version uses the
' successors' LateStart and LateFinish and the predecessor's own calendar; the other uses
' CriticalLateStart and CriticalLateFinish with plain day arithmetic. The successors' late dates
' must therefore be computed before either is called. The class also totals planned and completed
' duration over mTaskList into days and a completion fraction, and writes a given task list as
' XML. The nested cAddedTask keeps a task's new ID and its cloned-from ID.
Partial Public Class colTasks
    Implements IComparer(Of String)

    'Calculates the minimum of LS minus FS lag among all successors of this predecessor
    'parameter is this predecessor
    Public Function MinLsMinusFsLagOrLfMinusFfLag(ByVal pPredecessor As cTask) As DateTime
        ' Each relationship of the predecessor whose successor is in mTaskList gives a candidate
        ' date, and the smallest candidate wins. If no relationship matches, the result stays
        ' DateTime.MaxValue.
        Dim FunctionReturnValue As DateTime 'Function return value
        Dim PredID As Long 'The activity being analyzed
        Dim ACalendarDay As cCalendarDay
        Dim ATask As cTask
        Dim BID As Long 'The current successor of activity A

        Dim savedDate As Date
        Dim TrySavedDate As DateTime = DateTime.MaxValue
        Dim possDate As DateTime

        PredID = pPredecessor.ID

        'start with max
        savedDate = DateTime.MaxValue

        ' A successor named by several of the predecessor's relationships adds one candidate for
        ' each relationship.
        For Each ATask In mTaskList
            BID = ATask.ID
            For Each ARelationship As cRelationship In pPredecessor.TaskRelationships.RelationsList
                If ARelationship.Successor.ID = BID Then
                    If ARelationship.RelationShipType = eRelationType.FinishToStart Then

                        ' The candidate is only recomputed here when the successor's late start is
                        ' something other than MaxValue.
                        If ATask.LateStart <> DateTime.MaxValue Then
                            If pPredecessor.Completed Then
                                ' A completed predecessor uses the successor's late start as it
                                ' is, without stepping back a day.
                                possDate = ATask.LateStart
                            Else
                                ' An unfinished predecessor must finish on the working day before
                                ' the successor's late start, taken from the predecessor's own
                                ' calendar; a successor with no such day is skipped.
                                ACalendarDay = pPredecessor.PrevDayFromDate(ATask.LateStart)
                                If Not ACalendarDay Is Nothing Then
                                    possDate = ACalendarDay.DayDate
                                Else
                                    ' Continue For skips to the next relationship, because it
                                    ' applies to the innermost loop. So a successor with no
                                    ' previous calendar day adds no new candidate.
                                    Continue For
                                End If
                            End If
                            ' Only the date part is used. The lag is taken off by passing its
                            ' negative to the predecessor's GetDateFromDateAndDuration, so the lag
                            ' is counted the way that method counts days.
                            TrySavedDate = pPredecessor.GetDateFromDateAndDuration(possDate.Date, -ARelationship.LagDays)
                        End If
                    Else
                        If ARelationship.RelationShipType = eRelationType.FinishToFinish Then
                            ' A LateFinish of MinValue is skipped, so no candidate is recomputed
                            ' for that relationship.
                            If ATask.LateFinish <> DateTime.MinValue Then
                                TrySavedDate = pPredecessor.GetDateFromDateAndDuration(ATask.LateFinish.Date, -ARelationship.LagDays)
                            End If
                        Else
                            ' Relationship types other than finish-to-start and finish-to-finish
                            ' give MaxValue, so they can never lower the minimum.
                            TrySavedDate = Date.MaxValue
                        End If
                    End If
                    If TrySavedDate < savedDate Then
                        savedDate = TrySavedDate
                    End If
                End If
            Next
        Next

        FunctionReturnValue = savedDate
        'BugFix:  This is really okay, but make it readable, so that the time of last tick is not the time used
        Dim t As TimeSpan = FunctionReturnValue.TimeOfDay
        ' A time of day earlier than the time of day of this fixed tick value is replaced by it on
        ' the same date. A midnight result, for example, comes back with that fixed time. Later
        ' times are left unchanged.
        If t < New DateTime(863990000000L).TimeOfDay Then
            FunctionReturnValue = FunctionReturnValue.Date.Add(New DateTime(863990000000L).TimeOfDay)
        End If

        Return FunctionReturnValue
    End Function

    ''' <summary>
    ''' Does the same search, but reads the successors' critical late dates and moves them with
    ''' AddDays, ignoring calendars and unset values. For finish-to-start, the candidate is one day
    ''' before CriticalLateStart minus the lag: a critical late start on the 10th with lag 2 gives
    ''' the 7th. For finish-to-finish, it is CriticalLateFinish minus the lag.
    ''' </summary>
    Public Function CriticalMinLsMinusFsLagOrLfMinusFfLag(ByVal pPredecessor As cTask) As DateTime
        Dim FunctionReturnValue As DateTime 'Function return value
        Dim PredID As Long 'The activity being analyzed
        Dim ATask As cTask
        Dim BID As Long 'The current successor of activity A

        Dim savedDate As Date
        Dim TrySavedDate As DateTime = DateTime.MaxValue
        Dim possDate As DateTime

        PredID = pPredecessor.ID

        'start with max
        savedDate = DateTime.MaxValue

        For Each ATask In mTaskList
            BID = ATask.ID
            For Each ARelationship As cRelationship In pPredecessor.TaskRelationships.RelationsList
                If ARelationship.Successor.ID = BID Then
                    If ARelationship.RelationShipType = eRelationType.FinishToStart Then
                        If pPredecessor.Completed Then
                            possDate = ATask.CriticalLateStart.AddDays(-1)
                        Else
                            possDate = ATask.CriticalLateStart.AddDays(-1)
                        End If
                        TrySavedDate = possDate.AddDays(-ARelationship.LagDays)
                    Else
                        If ARelationship.RelationShipType = eRelationType.FinishToFinish Then
                            TrySavedDate = ATask.CriticalLateFinish.AddDays(-ARelationship.LagDays)
                        Else
                            TrySavedDate = Date.MaxValue
                        End If
                    End If
                    If TrySavedDate < savedDate Then
                        savedDate = TrySavedDate
                    End If
                End If
            Next
        Next

        FunctionReturnValue = savedDate
        'BugFix:  This is really okay, but make it readable, so that the time of last tick is not the time used
        Dim t As TimeSpan = FunctionReturnValue.TimeOfDay
        ' Applies the same time-of-day adjustment as MinLsMinusFsLagOrLfMinusFfLag, so both
        ' functions return times in the same form.
        If t < New DateTime(863990000000L).TimeOfDay Then
            FunctionReturnValue = FunctionReturnValue.Date.Add(New DateTime(863990000000L).TimeOfDay)
        End If

        Return FunctionReturnValue

    End Function

    ''' <summary>
    ''' duration days
    ''' </summary>
    ''' <value>double</value>
    ''' <returns>double</returns>
    Public ReadOnly Property DurationDays() As Double
        Get
            Dim FunctionReturnValue As Double
            Dim pTask As cTask
            Dim d As Double
            d = 0

            ' This is the sum of each task's DurationDays. An empty list gives 0.
            For Each pTask In mTaskList
                d += pTask.DurationDays()
            Next

            FunctionReturnValue = d

            Return FunctionReturnValue
        End Get
    End Property

    ''' <summary>
    ''' duration days complete
    ''' </summary>
    ''' <value>double</value>
    ''' <returns>double</returns>
    Public ReadOnly Property DurationDaysComplete() As Double
        Get
            Dim FunctionReturnValue As Double
            Dim pTask As cTask
            Dim d As Double
            d = 0

            For Each pTask In mTaskList
                ' Adds up the completed days of every task in mTaskList in the same way. An empty
                ' list gives 0.
                d += pTask.DurationCompleteDays
            Next

            FunctionReturnValue = d

            Return FunctionReturnValue
        End Get
    End Property

    ''' <summary>
    ''' percent complete
    ''' </summary>
    ''' <value>double</value>
    ''' <returns>double</returns>
    Public ReadOnly Property PercentComplete() As Double
        Get
            Dim FunctionReturnValue As Double
            Dim pTask As cTask
            Dim d1, d2 As Double

            d1 = 0
            d2 = 0

            For Each pTask In mTaskList
                d1 += pTask.DurationDays
                d2 += pTask.DurationCompleteDays
            Next

            FunctionReturnValue = 0
            ' A zero or negative total gives 0, which avoids dividing by zero. The result is a
            ' fraction, not a percentage: 4 completed days out of 10 gives 0.4.
            If d1 > 0 Then
                FunctionReturnValue = d2 / d1
            End If

            Return FunctionReturnValue
        End Get
    End Property

    ''' <summary>
    ''' progress
    ''' </summary>
    ''' <value>structure DurationProgress</value>
    ''' <returns>structure DurationProgress</returns>
    Public ReadOnly Property Progress() As DalreliaGeneral.DurationProgress
        Get
            Dim FunctionReturnValue As DalreliaGeneral.DurationProgress
            Dim pTask As cTask
            Dim d1, d2 As Double
            Dim PC As Double

            d1 = 0
            d2 = 0
            PC = 0

            For Each pTask In mTaskList
                d1 += pTask.DurationDays
                d2 += pTask.DurationCompleteDays
            Next

            If d1 > 0 Then
                PC = d2 / d1
            End If

            ' CType to Int32 rounds to the nearest whole number, and halves go to the even number:
            ' 12.5 becomes 12 and 13.5 becomes 14. PercentComplete keeps the unrounded fraction as
            ' a Single.
            FunctionReturnValue.DurationDays = CType(d1, Int32)
            FunctionReturnValue.DurationDaysComplete = CType(d2, Int32)
            FunctionReturnValue.PercentComplete = CType(PC, Single)

            Return FunctionReturnValue
        End Get
    End Property

    Public Function EfMax() As DateTime
        Dim FunctionReturnValue As DateTime 'Function return value
        ' The result is only as current as CriticalPathEndDay, so it depends on the critical path
        ' having been computed.
        FunctionReturnValue = Me.CriticalPathEndDay.DayDate
        Return FunctionReturnValue
    End Function

    Public Function ConvertTasksToXML(ByVal tasklist As IList(Of cTask)) As String
        Dim FunctionReturnValue As String
        Dim xeTasks As XElement
        ' Builds one Activity element for each task in the list passed in, not in mTaskList.
        ' ToShortDateString formats dates by the current culture, so the text varies with the
        ' machine's settings. An empty list gives an empty Activities element.
        xeTasks = _
        <Activities>
            <%= (From oTask In tasklist Select _
            <Activity ID=<%= oTask.IDstr %>>
                <Name><%= oTask.Name %></Name>
                <StartDate><%= oTask.StartDay.DayDate.ToShortDateString %></StartDate>
                <FinishDate><%= oTask.FinishDay.DayDate.ToShortDateString %></FinishDate>
                <Duration><%= oTask.DurationDays.ToString %></Duration>
            </Activity> _
                              ) %>
        </Activities>
        FunctionReturnValue = xeTasks.ToString
        Return FunctionReturnValue
    End Function

    Public Function Compare(ByVal x As String, ByVal y As String) As Integer Implements System.Collections.Generic.IComparer(Of String).Compare
        Dim FunctionReturnValue As Integer
        Return FunctionReturnValue
    End Function

    ''' <summary>
    ''' Records a task's IDs as they are when the object is built. Later changes to the task are not
    ''' reflected here.
    ''' </summary>
    <Serializable()> Public Class cAddedTask
        'could be either because task was cloned or fully added
        Private mOldID As Long
        Private mNewID As Long
        Private mOldRowID As Long

        Sub New(ByVal pTask As cTask)
            ' OldID is whatever ClonedFromID the task reports, and NewID is its current ID.
            mOldID = pTask.ClonedFromID
            mNewID = pTask.ID
        End Sub

        ReadOnly Property NewID() As Long
            Get
                Return mNewID
            End Get
        End Property

        ReadOnly Property OldID() As Long
            Get
                Return mOldID
            End Get
        End Property
    End Class
End Class
