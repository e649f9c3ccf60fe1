' Keeps calendar days sorted by date, one per date, with DayList as a live read-only view of the
' values in date order.
Option Explicit On
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Diagnostics

<Serializable()> Public Class colCalendarDays
    Private mDays As New SortedList(Of Date, cCalendarDay)
    Private mDayList As IList(Of cCalendarDay)
    Public Sub New()
        mDayList = mDays.Values
    End Sub

    ''' <summary>
    ''' A day already in the list is removed first; a different day on an existing date makes the
    ''' insert throw, and 0 is returned instead of the day's ID.
    ''' </summary>
    Public Function Add(ByRef Value As cCalendarDay) As Long
        Dim iDay As cCalendarDay
        iDay = Value
        If mDays.ContainsValue(Value) Then
            Remove(Value)
        End If
        Try
            mDays.Add(iDay.DayDate, Value)
        Catch ex As Exception
            Debug.Print("cProjectSpan:Add: " & ex.Message)
            Return 0
        End Try
        Return iDay.ID
    End Function

    Public Sub Remove(ByVal Value As cCalendarDay)
        Try
            mDays.Remove(Value.DayDate)
        Catch ex As Exception
            Debug.Print("cProjectSpan:Remove: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the earliest day; throws when the list is empty.
    ''' </summary>
    Public Function FirstDay() As cCalendarDay
        Return mDayList(0)
    End Function

    Public Function Count() As Integer
        Return mDays.Count
    End Function

    Public Sub Clear()
        mDays.Clear()
    End Sub

    Public Property Days() As SortedList(Of Date, cCalendarDay)
        Get
            Return mDays
        End Get
        Set(ByVal Value As SortedList(Of Date, cCalendarDay))
            ' Replacing the list must also reset mDayList, since the view is tied to the old list.
            mDays = Value
            mDayList = mDays.Values
        End Set
    End Property

    Public ReadOnly Property DayList() As IList(Of cCalendarDay)
        Get
            Return mDayList
        End Get
    End Property

End Class
