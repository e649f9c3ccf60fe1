''' <summary>
''' Keeps resource-assigned days in a SortedList keyed by a text key. The key is built from the
''' day's date, 10000 minus its assigned quantity, and the resource ID. Within one date, higher
''' quantities sort first, and ties fall back to resource ID. Every bulk Add overload funnels into
''' the single-item Add, which replaces any entry already stored under the same key. DayList,
''' FirstDay, LastDay and the index lookups all read one live view of the values, so they follow key
''' order.
''' </summary>
<Serializable()> Public Class colResourceAssignedDaysSortedByResourceCount
    Private mDays As New SortedList(Of String, cResourceAssignedDay)
    ''' <summary>
    ''' The Values view of mDays reflects later adds and removes in key order, so it is captured
    ''' once and never rebuilt.
    ''' </summary>
    Private mDayList As IList(Of cResourceAssignedDay) = mDays.Values
    Private mMaxResourceCountOnDay As Single = 1

    Public Sub New()

    End Sub


    Public Sub Add(ByVal pWorkDays As colDays, ByVal pResource As cResource)
        For Each d In pWorkDays.DayList
            Dim RAD As New cResourceAssignedDay(d, pResource, 1)
            Add(RAD)
        Next
    End Sub
    Public Sub Add(ByVal pResourceList As IList(Of cResource))
        For Each r In pResourceList
            ' Goes through the colResourceAssignedDays overload, so each day is keyed and replaced
            ' the same way.
            Add(r.AssignedDays)
        Next
    End Sub
    Public Sub Add(ByVal pAssignedDays As colResourceAssignedDays)
        For Each d In pAssignedDays.DayList
            Add(d)
        Next
    End Sub

    Public Sub Clear()
        mDays.Clear()
        mMaxResourceCountOnDay = 1
    End Sub
    Public Function MaxResourceCountOnDay() As Single
        Return mMaxResourceCountOnDay
    End Function

    Public Function Add(ByRef Value As cResourceAssignedDay) As Long
        ' Example: quantity 2 and resource 7 give a middle part of 9998.00 and a tail of 0007.
        ' That sorts ahead of a quantity 1 entry (9999.00) on the same date. Day and Remove build
        ' the identical key.
        Dim Key As String = String.Format("{0}:{1}:{2}", Format$(Value.DayDate, "MM/dd/yyyy"), Format$(10000 - Value.AssignedQuantity, "000.00"), Format$(Value.Resource.ID, "0000"))

        ' A matching key means the same date, quantity and resource. Removing first lets the new
        ' object replace the old one instead of making mDays.Add throw.
        If mDays.ContainsKey(Key) Then
            Remove(Value)
        End If

        Try
            mDays.Add(Key, Value)
        Catch ex As Exception
            Debug.Print("colResourceAssignedDays:Add: " & ex.Message)
            ' On failure the Long result is 0, not an ID.
            Add = Nothing
            Exit Function
        End Try

        Add = Value.ID
    End Function
    Public Function Day(ByVal Value As cResourceAssignedDay) As cResourceAssignedDay
        ' Looks up by the argument's fields, so a different object with the same date, quantity
        ' and resource ID returns the stored instance.
        Dim Key As String = String.Format("{0}:{1}:{2}", Format$(Value.DayDate, "MM/dd/yyyy"), Format$(10000 - Value.AssignedQuantity, "000.00"), Format$(Value.Resource.ID, "0000"))

        If mDays.ContainsKey(Key) Then
            Return Item(Key)
        Else
            Return Nothing
        End If

    End Function

    Public ReadOnly Property DayList() As IList(Of cResourceAssignedDay)
        Get
            DayList = mDayList
        End Get
    End Property

    ReadOnly Property Count() As Integer
        Get
            Count = mDays.Count
        End Get
    End Property
    Public ReadOnly Property FirstDay() As cResourceAssignedDay
        Get
            If mDays.Count = 0 Then
                Return Nothing
            Else
                Return mDayList(0)
            End If
        End Get
    End Property
    Public ReadOnly Property LastDay() As cResourceAssignedDay
        Get
            If mDays.Count = 0 Then
                Return Nothing
            Else
                Return mDayList(mDays.Count - 1)
            End If
        End Get
    End Property
    Default ReadOnly Property Item(ByVal sKey As String) As cResourceAssignedDay
        Get
            Dim pDay As cResourceAssignedDay = Nothing
            If mDays.TryGetValue(sKey, pDay) Then
                Return pDay
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property IndexOfItem(ByVal pDay As cResourceAssignedDay) As Integer
        Get
            If pDay Is Nothing Then
                Debug.Print("colResourceAssignedDays:IndexOfItem: pDay is Nothing")
                Return -1
            Else
                Try
                    ' Searches the values view, so the result is a position in key order, or -1
                    ' when the entry is absent.
                    IndexOfItem = mDayList.IndexOf(pDay)
                Catch ex As Exception
                    Debug.Print("colResourceAssignedDays:IndexOfItem: " & ex.Message)
                    IndexOfItem = -1
                End Try
                Return IndexOfItem
            End If
        End Get
    End Property
    ReadOnly Property ItemWithIndexOf(ByVal pIndex As Integer) As cResourceAssignedDay
        Get
            ' Out-of-range indexes return Nothing instead of throwing.
            If pIndex >= 0 And pIndex < mDayList.Count Then
                Try
                    ItemWithIndexOf = mDayList(pIndex)
                Catch ex As Exception
                    Debug.Print("colResourceAssignedDays:ItemWithIndexOf: " & ex.Message)
                    ItemWithIndexOf = Nothing
                    Exit Property
                End Try
            Else
                ItemWithIndexOf = Nothing
                Exit Property
            End If

        End Get
    End Property

    Public Sub Remove(ByVal Value As cResourceAssignedDay)
        Try
            ' Rebuilds the key from the entry's current fields; if any changed since Add, nothing
            ' matches and nothing is removed. A Nothing argument lands in the Catch.
            Dim Key As String = String.Format("{0}:{1}:{2}", Format$(Value.DayDate, "MM/dd/yyyy"), Format$(10000 - Value.AssignedQuantity, "000.00"), Format$(Value.Resource.ID, "0000"))
            mDays.Remove(Key)
            Value = Nothing
        Catch ex As Exception
            Debug.Print("colResourceAssignedDays:Remove: " & ex.Message)
            Exit Sub
        End Try
    End Sub
End Class
