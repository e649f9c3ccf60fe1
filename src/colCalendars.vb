Imports System.IO

''' <summary>
    ''' Calendar Collection
    ''' </summary>
    ''' <remarks></remarks>
<Serializable()> Public Class colCalendars


#Region "Serialize & Deserialize"

    ''' <summary>
    ''' Serializes this instance of this Calendar - Called by Main Object SaveProject Procedure
    ''' </summary>
    ''' <param name="pBF"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean
        ' Record layout is marker byte 65, the ID high-water mark, the calendar count, each
        ' calendar, then the end marker 1064. Load reads the same fields in this order, so both
        ' methods must change together.
        Try
            pBF.Write(CByte(eRecordType.recCalendars))
            pBF.Write(mMaxID)
            'Write Number of Calendars
            If mCalendars.Count > 0 Then
                pBF.Write(mCalendars.Count)
                ' Calendars are written in ascending ID order, the sort order of the backing list.
                ' Load adds them back in that order.
                For Each lCalendar In mCalendarList
                    ' A calendar that fails to save stops the write partway through, with no end
                    ' marker.
                    If lCalendar.Save(pBF) = False Then Return False
                Next lCalendar
            Else
                pBF.Write(0)
            End If
            pBF.Write(CInt(eEndRecordType.recCalendars))

            Return True
        Catch ex As Exception
            MsgBox("Error Saving Calendars:" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deserialize Calendar Data into a new instance of this class 
    ''' </summary>
    ''' <param name="pBF"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        Dim myByte As Byte
        Dim myEndsAt As Integer
        Dim myCount As Integer

        'Purpose : Deserialize Calendar Data
        myByte = pBF.ReadByte
        If myByte = eRecordType.recCalendars Then
            ' Restoring the high-water mark keeps new IDs above any ID used before saving, even
            ' for calendars since removed.
            mMaxID = pBF.ReadInt32
            'Read Number of Calendars
            myCount = pBF.ReadInt32
            If myCount > 0 Then
                For i = 1 To myCount
                    Dim lNewCalendar As New cCalendar
                    If lNewCalendar.Load(pProject, pBF) Then
                        Add(lNewCalendar)
                    Else
                        Return False
                    End If
                Next
            End If

            ' Files older than build 126 have no end marker, so reading it there would consume the
            ' next record's bytes.
            If pProject.sLoadFileVersion.Build >= 126 Then
                ' In version 3.4.124.0 we started adding structure to the save file and are adding EndsAt
                myEndsAt = pBF.ReadInt32
                If myEndsAt = eEndRecordType.recCalendars Then
                    Return True
                Else
                    MsgBox("Error Reading Calendars Collection Record")
                    Return False
                End If
            Else
                Return True
            End If
        Else
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load colProjectCalendars - Invalid Record")

            Return False
        End If
    End Function

#End Region

#Region "Declarations"
    Private mCalendars As New SortedList(Of Integer, cCalendar)
    ''' <summary>
    ''' This is a live view of the sorted values. It follows every add and remove, in ascending ID
    ''' order.
    ''' </summary>
    Private mCalendarList As IList(Of cCalendar) = mCalendars.Values
    Private mDefaultCalendarIndex As Integer
    Private mSelectedCalendarID As Integer       'Currently selected Calendar
    Private mMaxID As Integer

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Get Calendar Collection - just to the given object 
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property CalendarList() As IList(Of cCalendar)
        Get
            Return mCalendarList
        End Get
    End Property

    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject)
        For Each lCalendar In CalendarList
            lCalendar.ResetCollectionsAfterLoad()
        Next

    End Sub


#End Region

#Region "Add - Remove - Calendar (Zindex)"

    ''' <summary>
    ''' Replaces any calendar with the same ID. A zero ID gets a new unique one, and the first
    ''' calendar added becomes the default. Returns 0 if the add fails.
    ''' </summary>
    Public Function Add(ByRef Value As cCalendar) As Integer
        'Add a Calendar to the property collection
        'If already present Remove first
        If mCalendars.ContainsKey(Value.ID) Then
            Remove(Value)
        End If

        'Assign Unique ID
        If Value.ID = 0 Then
            Value.ID = GetUniqueID()
        End If
        If Value.ID > mMaxID Then mMaxID = Value.ID

        If mCalendars.Count = 0 Then Value.IsDefaultCalendar = True : mDefaultCalendarIndex = 0

        'Add Calendar to collection and Zinc Index
        Try
            mCalendars.Add(Value.ID, Value)
            ' Zero-based position in ID order at the moment of adding.
            Value.CalZIndex = (mCalendars.IndexOfValue(Value))

        Catch ex As Exception
            Debug.Print("colProjectCalendars:Add: " & ex.Message)
            Return Nothing
        End Try

        Return Value.ID

    End Function
    ''' <summary>
    ''' Always assigns a fresh ID, because a GUID not yet present has its ID cleared first. This
    ''' keeps a calendar's ID from another project from clashing with IDs here.
    ''' </summary>
    Public Function AddByGUID(ByRef Value As cCalendar) As Integer
        'Add a Calendar to the property collection, even if it already exists 
        With Value
            'If already present Remove first
            If ContainsGUID(.gID) Then
                .ID = ItemGUIDof(.gID).ID
                Remove(Value)
            Else
                .ID = 0
            End If

            'Assign Unique ID
            If .ID = 0 Then
                .ID = GetUniqueID()
                ' Only the first calendar may keep the name "Default". Later ones are renamed from
                ' their ID, e.g. ID 7 gives "Calendar #007".
                If .Name = "Default" And mCalendars.Count > 0 Then
                    .Name = "Calendar #" & Format(.ID, "000")
                End If
            End If
            If .ID > mMaxID Then
                mMaxID = .ID
            End If

            'Assign Name if null
            If .Name = "" Then
                .Name = "Calendar #" & Format(.ID, "000")
            End If

            'Add Calendar to collection and Zinc Index
            Try
                mCalendars.Add(.ID, Value)
                .CalZIndex = mCalendars.IndexOfKey(.ID)

            Catch ex As Exception
                Debug.Print("colProperties:Add: " & ex.Message)
                Return Nothing
            End Try
        End With
        Return Value.ID

    End Function

    Public Function ContainsGUID(pGUID As System.Guid) As Boolean
        Dim tmpCal As cCalendar = ItemGUIDof(pGUID)
        If tmpCal Is Nothing Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns one above the highest ID ever seen, without storing it. For example, IDs 1, 2, 5
    ''' with a mark of 3 raise the mark to 5 and return 6. IDs of removed calendars are not reused.
    ''' </summary>
    Private Function GetUniqueID() As Integer
        'Purpose:   Return single Value greater than the current highest value ID

        'First get the max value ID used
        For Each lCalendar In mCalendarList
            If lCalendar.ID > mMaxID Then mMaxID = lCalendar.ID
        Next lCalendar
        Return mMaxID + 1
    End Function

    Private ReadOnly Property MaxID() As Integer
        Get
            Return mMaxID
        End Get
    End Property

    ''' <summary>
    ''' Returns the calendar here that already has the same GUID. Otherwise it adds a clone keeping
    ''' that GUID, and copies its days into this project's span.
    ''' </summary>
    Public Function CopyCalendar(pProject As cDalreliaProject, ByVal pCalendarToCopy As cCalendar, Optional ByVal pFromProjectSpan As cProjectSpan = Nothing) As cCalendar
        Dim lProjectSpan As cProjectSpan = pProject.ProjSpan

        CopyCalendar = ItemGUIDof(pCalendarToCopy.gID)
        If CopyCalendar Is Nothing Then
            'If new calendar copy mo collection
            CopyCalendar = pCalendarToCopy.Clone
            CopyCalendar.gID = pCalendarToCopy.gID
            AddByGUID(CopyCalendar)

            ''Create "Work" TimeSpan table for all Calendars
            lProjectSpan.InitializeArraysForCalendars()
            ' The span arrays are zero-based by calendar ID, so ID 1 maps to slot 0. The arrays
            ' are resized first so the new calendar's slot exists.
            lProjectSpan.UpdateCalendarDays(pProject, pFromProjectSpan, pCalendarToCopy.ID - 1, CopyCalendar.ID - 1)
        End If
    End Function

    ''' <summary>
    ''' Return number of calendars in the collection
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Count() As Integer
        Get
            Return mCalendars.Count
        End Get
    End Property

    ''' <summary>
    ''' Removes by ID. A calendar not in the collection leaves it unchanged.
    ''' </summary>
    Public Sub Remove(ByVal Value As cCalendar)
        'Purpose: remove Calendar from collection
        Try
            mCalendars.Remove(Value.ID)
        Catch ex As Exception
            Debug.Print("colProjectCalendars:Remove: " & ex.Message)
            'We don't raise a test error as we don't want to stop our restore
        End Try
    End Sub


#End Region

#Region "Selected / Default Calendar"
    ''' <summary>
    ''' Get a calendar by key
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Default Public ReadOnly Property Item(ByVal pKey As Integer) As cCalendar
        Get
            Item = Nothing
            ' Looks up by ID, not position. An unknown ID returns Nothing.
            If mCalendars.TryGetValue(pKey, Item) = True Then
                Return Item
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Get a Calendar by index
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ItemIndexOf(ByVal pIndex As Integer) As cCalendar
        Get
            Try
                ' Takes a 1-based position. Zero or out of range is caught and returns Nothing.
                Return mCalendarList.Item(pIndex - 1)
            Catch ex As Exception
                Debug.Print("colProjectCalendars:ItemIndexOf: " & ex.Message)
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get Current Calendar
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property SelectedCalendar() As cCalendar
        Get
            ' The stored value is passed on as a 1-based position. Zero falls back to the default
            ' calendar.
            If mSelectedCalendarID > 0 Then
                Return ItemIndexOf(mSelectedCalendarID)
            Else
                Return DefaultCalendar
            End If
        End Get
    End Property

    ''' <summary>
    ''' Get Calendar by Name
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ItemNameof(ByVal pName As String) As cCalendar
        Get
            For Each lCalendar In mCalendarList
                If lCalendar.Name = pName Then Return lCalendar
            Next lCalendar
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property ItemGUIDof(ByVal pGUID As GUID) As cCalendar
        Get
            For Each lCalendar In mCalendarList
                Dim tmpGUID = lCalendar.gID
                ' Compares the string forms of the GUIDs, scanning in ID order.
                If tmpGUID.ToString = pGUID.ToString Then Return lCalendar
            Next lCalendar
            Return Nothing
        End Get
    End Property
    Public Property SelectedCalendarID() As Integer
        Get
            Return mSelectedCalendarID
        End Get
        Set(ByVal value As Integer)
            mSelectedCalendarID = value
        End Set
    End Property

#End Region

#Region "Default Calendar"
    Public Property DefaultCalendarIndex() As Integer
        Get
            ' Zero means not yet known, so the flagged calendar's CalZIndex is looked up. A
            ' flagged calendar at position 0 leaves this at 0, so the scan repeats on every read.
            If mDefaultCalendarIndex = 0 Then
                For Each lCalendar In mCalendarList
                    If lCalendar.IsDefaultCalendar = True Then
                        mDefaultCalendarIndex = lCalendar.CalZIndex
                        Exit For
                    End If
                Next
            End If
            Return mDefaultCalendarIndex
        End Get
        Set(ByVal value As Integer)
            mDefaultCalendarIndex = value
        End Set
    End Property
    ''' <summary>
    ''' Clears the flag on every calendar and sets it only where globalID matches. If nothing
    ''' matches, no calendar is flagged and the stored value stays 0.
    ''' </summary>
    Public Sub SetNewDefaultCalendar(ByVal pCalendar As cCalendar)
        mDefaultCalendarIndex = 0
        For Each lCalendar In mCalendarList
            lCalendar.IsDefaultCalendar = False
            If lCalendar.globalID = pCalendar.globalID Then
                lCalendar.IsDefaultCalendar = True
                mDefaultCalendarIndex = mCalendarList.IndexOf(lCalendar)
            End If
        Next

    End Sub

    Public ReadOnly Property DefaultCalendar() As cCalendar
        Get
            ' Zero falls back to the first calendar in ID order.
            If mDefaultCalendarIndex > 0 Then
                Return Me.ItemIndexOf(mDefaultCalendarIndex + 1)
            Else
                Return FirstCalendar
            End If
        End Get
    End Property
#End Region

#Region "Methods that use ZIndex"

    ''' <summary>
    ''' Get Calendar by ZIndex
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Calendar(ByVal pCalendarZID As Integer) As cCalendar
        Get
            ' Zero or negative returns Nothing. An empty collection also ends in Nothing, through
            ' FirstCalendar.
            If pCalendarZID > 0 Then
                If mCalendars.Count > 0 Then
                    Return ItemIndexOf(pCalendarZID)
                Else
                    Return FirstCalendar
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Find a Calendar with the given ReferenceID, ID=0 in Reference Calendar
    ''' </summary>
    ''' <param name="pReferenceID">ID of the calendar to be found in this collection</param>
    ''' <returns>A Calendar in this collecton with crosss Reference to the given calendar ID or Nothing if not found</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ReferenceCalendar(ByVal pReferenceID As Integer) As cCalendar
        Get
            For Each lCalendar In mCalendarList
                ' Returns the first match in ID order. The match is against ReferenceID, not ID.
                If lCalendar.ReferenceID = pReferenceID Then
                    Return lCalendar
                End If
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Get First Calender
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property FirstCalendar() As cCalendar
        Get
            If mCalendars.Count = 0 Then
                Return Nothing
            Else
                Return mCalendarList.Item(0)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Get Last Calendar 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property LastCalendar() As cCalendar
        Get
            If mCalendars.Count = 0 Then
                Return Nothing
            Else
                Return mCalendarList.Item(mCalendars.Count - 1)
            End If
        End Get
    End Property

#End Region

    Public Sub ResetTotalWorkDays()
        For Each lCalendar In mCalendarList
            lCalendar.TotalWorkDays = 0
        Next
    End Sub

    Public Sub ResetTotalWorkDays(ByVal pCalID As Integer)
        Try
            ' An unknown ID throws and is ignored here, so nothing is reset.
            Dim tmpCal As cCalendar = mCalendars.Item(pCalID)
            tmpCal.TotalWorkDays = 0
        Catch ex As Exception

        End Try
    End Sub

    Public Sub ResetTotalWorkHours()
        For Each lCalendar In mCalendarList
            lCalendar.TotalWorkHours = 0.0
        Next
    End Sub

    Public Sub ResetTotalWorkHours(ByVal pCalID As Integer)
        Try
            ' An unknown ID throws and is ignored here, so nothing is reset.
            Dim tmpCal As cCalendar = mCalendars.Item(pCalID)
            tmpCal.TotalWorkHours = 0.0
        Catch ex As Exception

        End Try
    End Sub

    Public Sub ResetTimeWorking()
        For Each lCalendar In mCalendarList
            lCalendar.TimeWorking = New TimeSpan(0)
        Next
    End Sub

    Public Sub ResetTimeWorking(ByVal pCalID As Integer)
        Try
            ' An unknown ID throws and is ignored here, so nothing is reset.
            Dim tmpCal As cCalendar = mCalendars.Item(pCalID)
            tmpCal.TimeWorking = New TimeSpan(0)
        Catch ex As Exception

        End Try
    End Sub

End Class
