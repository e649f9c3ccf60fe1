' Keeps one resource-assigned day per date in a date-sorted list, and tracks the largest daily
' quantity seen. Every Add overload ends in the Add that takes a single cResourceAssignedDay. That
' Add merges a day for a date already held by summing its quantity, and it sets the over-threshold
' warning flags. Save and Load use a record type byte, an Int32 count, each day's own record and
' an Int32 end marker. ResetCollectionsAfterLoad then passes the project to every day once loading
' is done.
Option Strict Off
Option Explicit On

Imports System.IO

<Serializable()> Public Class colResourceAssignedDays

    ''' <summary>
    ''' days keyed by DayDate and kept in ascending date order; a second day for a date already held
    ''' is never stored, Add merges it instead.
    ''' </summary>
    Private mDays As SortedList(Of Date, cResourceAssignedDay)
    ''' <summary>
    ''' live view of mDays.Values, so it follows every add, remove and clear in date order; index 0
    ''' is the earliest day.
    ''' </summary>
    Private mDayList As IList(Of cResourceAssignedDay)

    ''' <summary>
    ''' highest AssignedQuantity reached on any single day since construction or Clear; Remove does
    ''' not lower it.
    ''' </summary>
    Private mMaxResourceCountOnDay As Single

    Public Sub New()

        mDays = New SortedList(Of Date, cResourceAssignedDay)
        mDayList = mDays.Values

        mMaxResourceCountOnDay = 0

    End Sub

    ''' <summary>
    ''' save the resource assigned days data to the project file
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean

        Try

            pBF.Write(CByte(eRecordType.recResourceAssignedDaysCollection))

            If mDays.Count > 0 Then
                pBF.Write(mDays.Count)
                ' days are written in ascending date order; the first day whose Save fails stops
                ' the save before the end marker is written.
                For Each myDay In mDayList
                    If Not myDay.Save(pBF) Then Return False
                Next
            Else
                ' an empty collection still writes a zero Int32 count so Load reads the same
                ' layout.
                pBF.Write(0)
            End If

            pBF.Write(CInt(eEndRecordType.recResourceAssignedDaysCollection))

            Return True
        Catch ex As Exception
            MsgBox("Error Saving Resources Assigned to Days:" & ControlChars.NewLine & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' load the resource assigned days data from the project file
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean

        Try
            Dim myByte As Byte = pBF.ReadByte 'should be record
            If myByte = eRecordType.recResourceAssignedDaysCollection Then
                Dim myDayCount = pBF.ReadInt32
                If myDayCount > 0 Then
                    ' each loaded day goes through Add, so it joins whatever is already held, a
                    ' repeated date is summed into one day, and the flags and maximum are
                    ' recomputed as it goes.
                    For i = 1 To myDayCount
                        Dim myDay As New cResourceAssignedDay
                        If myDay.Load(pProject, pBF) Then
                            Add(myDay)
                        Else
                            If DebugLevel1 > 2 Then
                                LogMessage(LogFileName, "Load Resource Assigned Days - Invalid Category Record")
                            End If
                            Return False
                        End If
                    Next
                End If
                ' files whose load version build is below 126 have no end marker after the days,
                ' so it is only read and checked for newer files.
                If pProject.sLoadFileVersion.Build >= 126 Then
                    Dim myEndRecord = pBF.ReadInt32
                    If myEndRecord <> eEndRecordType.recResourceAssignedDaysCollection Then
                        MsgBox("Error Reading Resource Assigned Days Collection Record")
                        Return False
                    End If
                End If

                Return True

            Else
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Load Resource Assigned - Invalid Record")
                End If
                Load = False

            End If

        Catch ex As Exception
            If DebugLevel1 > 2 Then
                LogMessage(LogFileName, "Load colResourceAssignedDays - " & ex.Message)
            End If
            Return False
        End Try

    End Function

    ''' <summary>
    ''' reset the collections after loading from the projecct
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject)
        For Each myDay In mDayList
            myDay.ResetCollectionsAfterLoad(pProject)
        Next
    End Sub

    ''' <summary>
    ''' returns an array of assigned resource dates
    ''' </summary>
    Public Function AssignedDates() As Date()

        ' returns Nothing rather than an empty array when no days are held; otherwise the dates
        ' come out in ascending order.
        If mDays.Count > 0 Then
            Dim i As Integer = 0
            Dim returnvalue(mDays.Count - 1) As Date
            For Each myDay In mDayList
                returnvalue(i) = myDay.DayDate
                i += 1
            Next

            Return returnvalue
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' empties the days and resets the maximum so later adds start from zero.
    ''' </summary>
    Public Sub Clear()
        mDays.Clear()
        mMaxResourceCountOnDay = 0
    End Sub


    Public Function MaxResourceCountOnDay() As Single
        Return mMaxResourceCountOnDay
    End Function

    ''' <summary>
    ''' add resources from another collection of assigned resources
    ''' </summary>
    Public Sub Add(ByVal pAssignedDays As colResourceAssignedDays)

        'loop through and add days
        For Each aDay In pAssignedDays.DayList
            ' days with new dates are stored as the same objects held by pAssignedDays; days whose
            ' date is already here only add their quantity.
            Me.Add(aDay)
        Next
    End Sub

    ''' <summary>
    ''' add a resource to the assigneddays from a collection of working days 
    ''' days with the resource already assigned are combined not duplicated
    ''' </summary>
    Public Sub Add(ByVal pWorkDays As colDays, ByVal pResource As cResource, ByVal pAssignedQuantity As Single)

        For Each aDay In pWorkDays.DayList
            ' each working day becomes its own assigned day, e.g. three work days with quantity 2
            ' add 2 to each of those three dates.
            Dim myDay As New cResourceAssignedDay(aDay, pResource, pAssignedQuantity)
            Me.Add(myDay)
        Next

    End Sub

    Public Sub Add(ByVal pWorkDay As cCalendarDay, ByVal pResource As cResource, ByVal pAssignedQuantity As Single)

        Dim myDay As New cResourceAssignedDay(pWorkDay, pResource, pAssignedQuantity)
        Me.Add(myDay)

    End Sub

    ''' <summary>
    ''' add an assigned day to the collection
    ''' </summary>
    Public Function Add(ByRef Value As cResourceAssignedDay) As Long
        ' for a date already held, the quantity is added to the existing day and the threshold
        ' test uses that total; e.g. 2.0 held plus 1.5 gives 3.5, and with a threshold of 3 both
        ' the day and the resource are flagged.
        Dim myValue As cResourceAssignedDay = Value

        If mDays.ContainsKey(myValue.DayDate) Then
            Dim myDay = mDays(myValue.DayDate)
            With myDay
                .AssignedQuantity += myValue.AssignedQuantity
                If myDay.AssignedQuantity > mMaxResourceCountOnDay Then
                    mMaxResourceCountOnDay = myDay.AssignedQuantity
                Else
                    'no change been made
                End If
                ' a threshold of zero or less clears the day's flag; the resource flag is only
                ' ever set here, never cleared.
                Dim myWarningThreshold As Integer = myValue.Resource.DailyTotalWarningThreshold
                If myWarningThreshold > 0 Then
                    If myDay.AssignedQuantity >= myValue.Resource.DailyTotalWarningThreshold Then
                        myValue.Resource.OverThresholdWarning = True
                        myDay.OverThresholdWarning = True
                    Else
                        myDay.OverThresholdWarning = False
                    End If
                Else
                    myDay.OverThresholdWarning = False
                End If

                ' the incoming day's ID is returned, not the ID of the existing day that absorbed
                ' it.
                Return myValue.ID
            End With

        End If

        Try
            If myValue.AssignedQuantity > mMaxResourceCountOnDay Then
                mMaxResourceCountOnDay = myValue.AssignedQuantity
            End If
            Dim myWarningThreshold As Integer = myValue.Resource.DailyTotalWarningThreshold
            If myWarningThreshold > 0 Then
                If myValue.AssignedQuantity >= myValue.Resource.DailyTotalWarningThreshold Then
                    myValue.Resource.OverThresholdWarning = True
                    myValue.OverThresholdWarning = True
                Else
                    myValue.OverThresholdWarning = False
                End If
            Else
                myValue.OverThresholdWarning = False
            End If
            mDays.Add(myValue.DayDate, Value)
        Catch ex As System.Exception
            Debug.Print("colResourceAssignedDays:Add: " & ex.Message)
            ' Nothing becomes 0 for the Long return, so a failed add, such as a day whose Resource
            ' is Nothing, returns 0 and leaves the day unstored.
            Return Nothing
        End Try

        Return myValue.ID

    End Function


    Public Function Day(ByVal pDate As Date) As cResourceAssignedDay
        ' lookups strip the time with pDate.Date, so a stored day is found only when its DayDate
        ' has no time part.
        If mDays.ContainsKey(pDate.Date) Then
            Return Item(pDate)
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' returns an IList object containing the days in the collection
    ''' </summary>
    Public ReadOnly Property DayList() As IList(Of cResourceAssignedDay)
        Get
            Return mDayList
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return mDays.Count
        End Get
    End Property

    ''' <summary>
    ''' FirstDay and LastDay give the earliest and latest dates held, or Nothing when empty.
    ''' </summary>
    Public ReadOnly Property FirstDay() As cResourceAssignedDay
        Get
            If mDays.Count = 0 Then Return Nothing
            Return mDayList(0)
        End Get
    End Property

    Public ReadOnly Property LastDay() As cResourceAssignedDay
        Get
            If mDays.Count = 0 Then Return Nothing
            Return mDayList(mDays.Count - 1)
        End Get
    End Property


    Default Public ReadOnly Property Item(ByVal pDate As Date) As cResourceAssignedDay
        Get
            Dim myDay As cResourceAssignedDay = Nothing
            If mDays.TryGetValue(pDate.Date, myDay) Then
                Return myDay
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' returns the numbered item indexOf
    ''' </summary>
    Public ReadOnly Property IndexOfItem(ByVal pDay As cResourceAssignedDay) As Integer
        Get
            ' gives the zero-based position in date order, or -1 when pDay is Nothing or not held.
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


    ''' <summary>
    ''' returns the item with the corresponding IndexOf value
    ''' </summary>
    ''' <returns>the item corresponding to the iIndexOf value</returns>
    Public ReadOnly Property ItemWithIndexOf(ByVal pIndex As Integer) As cResourceAssignedDay
        Get
            ' valid indexes run from 0 to Count - 1 in ascending date order; anything else returns
            ' Nothing.
            If pIndex >= 0 And pIndex < mDayList.Count Then
                Try
                    Return mDayList(pIndex)
                Catch ex As System.Exception
                    Debug.Print("colResourceAssignedDays:ItemWithIndexOf: " & ex.Message)
                    Return Nothing
                End Try
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Sub Remove(ByVal Value As cResourceAssignedDay)

        Try
            ' removes whichever day is stored for that date; an absent date does nothing and the
            ' maximum is left as it was.
            mDays.Remove(Value.DayDate)
        Catch ex As System.Exception
            Debug.Print("colResourceAssignedDays:Remove: " & ex.Message)
        End Try

    End Sub

End Class
