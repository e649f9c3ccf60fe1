''' <summary>
''' Totals resource quantities per calendar date across any number of per-resource day collections.
''' Each date has one cResourcesAssignedDay kept in a SortedList keyed by date, so DayList,
''' FirstDay, LastDay and the index lookups all follow date order. Add merges a day into an existing
''' date by adding its quantity to that date's Count, or creates a new entry; Remove drops a whole
''' date.
''' </summary>
<Serializable()> Public Class colResourcesAssignedDailyTotals

    Private mDays As New SortedList(Of Date, cResourcesAssignedDay)
    ''' <summary>
    ''' SortedList.Values is a live view, so this list follows every Add, Remove and Clear without
    ''' being rebuilt.
    ''' </summary>
    Private mDayList As IList(Of cResourcesAssignedDay) = mDays.Values

    Public Sub AddResourceAssignedDays(ByVal pProject As cDalreliaProject, ByVal pcolResourceAssignedDays As colResourceAssignedDays)
        For Each d As cResourceAssignedDay In pcolResourceAssignedDays.DayList
            Add(pProject, d)
        Next
    End Sub
    ''' <summary>
    ''' Returns the dates in ascending order, or Nothing rather than an empty array when no day is
    ''' held.
    ''' </summary>
    Public Function AssignedDates() As Date()
        If mDays.Count > 0 Then
            Dim x As Integer = 0
            Dim dates(mDays.Count - 1) As Date
            For Each d As cResourcesAssignedDay In mDayList
                dates(x) = d.DayDate
                x += 1
            Next
            Return dates
        Else
            Return Nothing
        End If

    End Function
    Public Sub Clear()
        mDays.Clear()

    End Sub

    ''' <summary>
    ''' For example, adding two days for the same date with quantities 1.5 and then 2 creates the
    ''' entry from the first and raises its Count by 2 with the second. Returns the calendar day's
    ''' ID, or 0 if creating the entry throws.
    ''' </summary>
    Public Function Add(ByVal pProject As cDalreliaProject, ByRef Value As cResourceAssignedDay) As Long
        Dim aVal As cResourceAssignedDay = Value
        Dim aDay As cResourcesAssignedDay
        If mDays.ContainsKey(aVal.DayDate) Then
            aDay = mDays(aVal.DayDate)
            aDay.Count += aVal.AssignedQuantity
        Else
            'new day
            Try
                aDay = New cResourcesAssignedDay(pProject, Value, aVal.Resource)
                mDays.Add(aVal.DayDate, aDay)
            Catch ex As System.Exception
                Debug.Print("colResourcesAssignedDays:Add: " & ex.Message)
                Return 0
            End Try
        End If
        Return aVal.ID
    End Function

    Public Function Day(ByVal pDate As Date) As cResourcesAssignedDay
        ' Lookups use only the date part of pDate, so a time of day is ignored.
        If mDays.ContainsKey(pDate.Date) Then
            Return Me(pDate)
        End If
        Return Nothing
    End Function
    Public ReadOnly Property DayList() As IList(Of cResourcesAssignedDay)
        Get
            Return mDayList
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return mDays.Count
        End Get
    End Property
    Public ReadOnly Property FirstDay() As cResourcesAssignedDay
        Get
            If mDays.Count = 0 Then Return Nothing
            Return mDayList.Item(0)

        End Get
    End Property
    Public ReadOnly Property LastDay() As cResourcesAssignedDay
        Get
            If mDays.Count = 0 Then Return Nothing
            Return mDayList.Item(mDays.Count - 1)

        End Get
    End Property


#Region "default Item"
    Default Public ReadOnly Property Item(ByVal pDate As Date) As cResourcesAssignedDay
        Get
            Dim aVal As cResourcesAssignedDay = Nothing
            If mDays.TryGetValue(pDate.Date, aVal) Then
                Return aVal
            Else
                Return Nothing
            End If

        End Get
    End Property


#End Region

#Region "Item With Index Of"

#Region "IndexOf"
    Public ReadOnly Property IndexOfItem(pDay As cResourcesAssignedDay) As Integer

        Get
            If pDay Is Nothing Then
                Debug.Print("colResourceAssignedDays:IndexOfItem: pDay is Nothing")
                Return -1
            Else
                Try
                    Return mDayList.IndexOf(pDay)
                Catch ex As System.Exception
                    Debug.Print("colResourceAssignedDays:IndexOfItem: " & ex.Message)
                    Return -1
                End Try
            End If
        End Get
    End Property
#End Region

#Region "ItemWithIndexOf"

    Public ReadOnly Property ItemWithIndexOf(pIndex As Integer) As cResourcesAssignedDay
        Get
            ' Out-of-range indexes return Nothing instead of throwing.
            If pIndex >= 0 And pIndex < mDayList.Count Then
                Try
                    Return mDayList.Item(pIndex)
                Catch ex As Exception
                    Debug.Print("colResourceAssignedDays:ItemWithIndexOf: " & ex.Message)
                    Return Nothing
                End Try
            Else
                Return Nothing
            End If
        End Get
    End Property

#End Region

#End Region

    ''' <summary>
    ''' Removes the whole total for that date, not only this day's quantity; a date that is not held
    ''' is left as it is.
    ''' </summary>
    Public Sub Remove(ByVal Value As cResourceAssignedDay)
        Try
            mDays.Remove(Value.DayDate)
        Catch ex As System.Exception
            Debug.Print("colResourceAssignedDays:Remove: " & ex.Message)
        End Try
    End Sub

End Class
