''' <summary>
''' Calendar Days
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class colDays

#Region "Declarations"

    ''' <summary>
    ''' Keyed by date, so DayList, FirstDay and LastDay follow calendar order. Each date holds at
    ''' most one day.
    ''' </summary>
    Private mDays As New SortedList(Of Date, cCalendarDay)
    Private mDayList As IList(Of cCalendarDay) = mDays.Values

    Private mMaxID As Long

#End Region

#Region "Constructor"

    Public Sub New()
        mMaxID = 0
    End Sub
#End Region

#Region "Add, Remove, Item, Count"

    Public Sub AddDays(ByVal pDays As colDays)
        'Add all Days from pDays to this collection (NOTE: Equality of Day based on Date Vallue Only)

        For Each myDay In pDays.DayList
            ' A date already present keeps this collection's day. The incoming one is skipped, not
            ' merged.
            If Not mDays.ContainsKey(myDay.DayDate) Then
                ' Adds the same day object, not a copy. A day with ID 0 also gets its ID set here.
                Add(myDay)
            End If
        Next
    End Sub

    Public Function Add(ByRef Value As cCalendarDay) As Long
        'Add a Day to the collection
        If mDays.ContainsValue(Value) Then
            Remove(Value)
        End If

        If Value.ID = 0 Then
            ' IDs count up from 1 within this collection.
            mMaxID = mMaxID + 1
            Value.ID = mMaxID
        End If
        'Add data object to collection
        Try
            mDays.Add(Value.DayDate, Value)
        Catch ex As Exception
            Debug.Print("cProjectCalendar:Add: " & ex.Message)
            Return Nothing
        End Try

        Return Value.ID
    End Function

    Public Function Day(pDate As Date) As cCalendarDay
        'Returns the specified Day from this collection

        If mDays.ContainsKey(pDate.Date) Then
            Return Item(pDate)
        Else
            Return Nothing
        End If
    End Function

    Public ReadOnly Property DayList() As IList(Of cCalendarDay)
        'Purpose : Return the list of Days for the given calendar
        Get
            Return mDayList
        End Get
    End Property
    Public ReadOnly Property Count() As Integer
        'Purpose : Return the number of days in the Collection
        Get
            Count = mDays.Count
        End Get
    End Property

    Public ReadOnly Property FirstDay() As cCalendarDay
        'Purpose : Return the first Day
        Get
            If mDays.Count = 0 Then

                Return Nothing
            Else
                Return mDayList.Item(0)
            End If
        End Get
    End Property
    Public ReadOnly Property LastDay() As cCalendarDay
        'Purpose : Return the Last Day
        Get
            If mDays.Count = 0 Then
                Return Nothing
            Else
                Return mDayList.Item(mDays.Count - 1)
            End If
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal pDate As Date) As cCalendarDay
        'Purpose : Return the requested dat object
        Get
            Item = Nothing
            If mDays.TryGetValue(pDate.Date, Item) = True Then
                Return Item
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property IndexOfItem(ByVal pDay As cCalendarDay) As Integer
        'Purpose : Return the index of this day in the collection
        Get
            If pDay Is Nothing Then
                Debug.Print("cProjectCalendar:IndexOfItem: pDay is Nothing")
                ' Nothing as Integer is 0, the same as the first day's index. A day not in the
                ' list gives -1 from IndexOf.
                Return Nothing
            Else
                Try
                    Return mDayList.IndexOf(pDay)
                Catch ex As Exception
                    Debug.Print("cProjectCalendar:IndexOfItem: " & ex.Message)
                    Return -1
                End Try
            End If
        End Get
    End Property

    Public ReadOnly Property ItemWithIndexOf(ByVal pIndex As Integer) As cCalendarDay
        'Purpose : Return a Day given the zindex
        Get
            ' Zero-based, unlike the 1-based calendar lookup by position.
            If pIndex >= 0 And pIndex < mDayList.Count Then
                Try
                    Return mDayList.Item(pIndex)
                Catch ex As Exception
                    Debug.Print("cProjectCalendar:ItemWithIndexOf: " & ex.Message)
                    Return Nothing
                End Try
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Sub Remove(ByVal Value As cCalendarDay)
        'Purpose: remove Row from collection
        Try
            ' Removes by date. A date not present leaves the collection unchanged.
            mDays.Remove(Value.DayDate)
        Catch ex As Exception
            Debug.Print("cProjectCalendar:Remove: " & ex.Message)
            'Doesn't have an error test but need to exit here
        End Try

    End Sub

#End Region


End Class
